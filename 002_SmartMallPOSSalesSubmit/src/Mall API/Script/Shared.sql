-- Shared objects of the POS database that every mall submission and the submission dashboards use:
-- the process logs (one row a document date), the file sequence letters, and the dashboard procedures.
-- Run batch by batch (split on GO); every batch may run again without error.
IF NOT EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[AcMallProcessLog]') AND type in (N'U'))
BEGIN
	CREATE TABLE [dbo].[AcMallProcessLog](
		[DocumentDate] [date] NOT NULL PRIMARY KEY,
		[LastProcessDate] [date] NULL,
		[LastProcessTime] [datetime] NULL,
		[PrintCount] [int] NULL
	)
END
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[AcMallBrandOutletProcessLog]') AND type in (N'U'))
BEGIN
	CREATE TABLE [dbo].[AcMallBrandOutletProcessLog](
		[DocumentDate] [date] NOT NULL PRIMARY KEY,
		[LastProcessDate] [date] NULL,
		[LastProcessTime] [datetime] NULL
	)
END
GO
-- File sequence letters: number n is the n-th letter, A to Z.
IF NOT EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[AcMallFileSequence]') AND type in (N'U'))
BEGIN
	CREATE TABLE [dbo].[AcMallFileSequence](
		[Number] [int] NOT NULL PRIMARY KEY,
		[Alphabet] [nvarchar](1) NOT NULL
	)
END
GO
IF NOT EXISTS (SELECT * FROM dbo.AcMallFileSequence)
	INSERT INTO dbo.AcMallFileSequence (Number, Alphabet) VALUES (1, 'A'), (2, 'B'), (3, 'C'), (4, 'D'), (5, 'E'), (6, 'F'), (7, 'G'), (8, 'H'), (9, 'I'), (10, 'J'), (11, 'K'), (12, 'L'), (13, 'M'), (14, 'N'), (15, 'O'), (16, 'P'), (17, 'Q'), (18, 'R'), (19, 'S'), (20, 'T'), (21, 'U'), (22, 'V'), (23, 'W'), (24, 'X'), (25, 'Y'), (26, 'Z')
GO
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallDashboardView]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallDashboardView]
GO
-- One row a day from @StartDate to @EndDate, whether or not that day's sales were submitted.
CREATE PROCEDURE [dbo].[pfMallDashboardView] @StartDate date, @EndDate date
AS
BEGIN
	SET NOCOUNT ON;
	WITH Days AS (
		SELECT CAST(@StartDate AS date) AS DocumentDate
		WHERE @StartDate <= @EndDate
		UNION ALL
		SELECT DATEADD(day, 1, DocumentDate) FROM Days WHERE DocumentDate < @EndDate
	)
	SELECT d.DocumentDate, pl.LastProcessDate, pl.LastProcessTime,
		CASE WHEN pl.DocumentDate IS NULL THEN 'N' ELSE 'Y' END AS IsSubmitted,
		CASE WHEN pl.DocumentDate IS NULL THEN 0 ELSE 1 END AS SubmitCount,
		CASE WHEN pl.DocumentDate IS NULL THEN 1 ELSE 0 END AS NotSubmitCount,
		1 AS SubmmitTargetCount
	FROM Days d
	LEFT JOIN dbo.AcMallProcessLog pl ON CAST(pl.DocumentDate AS date) = d.DocumentDate
	ORDER BY d.DocumentDate
	OPTION (MAXRECURSION 0)
END
GO
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallDashboardClear]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallDashboardClear]
GO
CREATE PROCEDURE [dbo].[pfMallDashboardClear]
AS
BEGIN
	DELETE FROM dbo.AcMallProcessLog
END
GO
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallBrandOutletDashboardView]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallBrandOutletDashboardView]
GO
-- One row a day from @StartDate to @EndDate, whether or not that day's sales were submitted.
CREATE PROCEDURE [dbo].[pfMallBrandOutletDashboardView] @StartDate date, @EndDate date
AS
BEGIN
	SET NOCOUNT ON;
	WITH Days AS (
		SELECT CAST(@StartDate AS date) AS DocumentDate
		WHERE @StartDate <= @EndDate
		UNION ALL
		SELECT DATEADD(day, 1, DocumentDate) FROM Days WHERE DocumentDate < @EndDate
	)
	SELECT d.DocumentDate, pl.LastProcessDate, pl.LastProcessTime,
		CASE WHEN pl.DocumentDate IS NULL THEN 'N' ELSE 'Y' END AS IsSubmitted
	FROM Days d
	LEFT JOIN dbo.AcMallBrandOutletProcessLog pl ON CAST(pl.DocumentDate AS date) = d.DocumentDate
	ORDER BY d.DocumentDate
	OPTION (MAXRECURSION 0)
END
GO
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallBrandOutletDashboardClear]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallBrandOutletDashboardClear]
GO
CREATE PROCEDURE [dbo].[pfMallBrandOutletDashboardClear]
AS
BEGIN
	DELETE FROM dbo.AcMallBrandOutletProcessLog
END
GO
