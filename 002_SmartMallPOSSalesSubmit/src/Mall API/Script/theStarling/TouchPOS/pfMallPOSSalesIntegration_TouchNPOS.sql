-- the Starling: the day's sales of this POS database, one row an hour (00 to 23, an hour without sales
-- as zeros, so that every terminal's hours find their row): receipts, sales, GST, discount, voided
-- amount and pax. Voided documents count only in VoidAmount.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	WITH Hours AS (
		SELECT CAST(@DocumentDate AS datetime) AS HourStart
		UNION ALL
		SELECT DATEADD(hour, 1, HourStart) FROM Hours WHERE HourStart < DATEADD(hour, 23, CAST(@DocumentDate AS datetime))
	)
	SELECT @EID AS EID, CONVERT(varchar(8), @DocumentDate, 112) AS DocumentDate,
		SUBSTRING(CONVERT(varchar(8), h.HourStart, 108), 1, 2) AS [Hour],
		COUNT(CASE WHEN ISNULL(m.IsVoid, 'N') <> 'Y' THEN m.DocumentNo END) AS DocumentCount,
		CAST(ISNULL(SUM(CASE WHEN ISNULL(m.IsVoid, 'N') <> 'Y' THEN m.Amount ELSE 0 END), 0) AS decimal(18, 2)) AS TotalSales,
		CAST(ISNULL(SUM(CASE WHEN ISNULL(m.IsVoid, 'N') <> 'Y' THEN m.Tax ELSE 0 END), 0) AS decimal(18, 2)) AS GSTAmt,
		CAST(ISNULL(SUM(CASE WHEN ISNULL(m.IsVoid, 'N') <> 'Y' THEN m.Discount ELSE 0 END), 0) AS decimal(18, 2)) AS Discount,
		CAST(ISNULL(SUM(CASE WHEN m.IsVoid = 'Y' THEN m.Amount ELSE 0 END), 0) AS decimal(18, 2)) AS VoidAmount,
		ISNULL(SUM(CASE WHEN ISNULL(m.IsVoid, 'N') <> 'Y' THEN m.CustCount ELSE 0 END), 0) AS NoPax
	FROM Hours h
	LEFT JOIN dbo.AcCSM m ON CAST(m.DocumentDate AS date) = @DocumentDate
		AND SUBSTRING(CONVERT(varchar(8), m.DocumentTime, 108), 1, 2) = SUBSTRING(CONVERT(varchar(8), h.HourStart, 108), 1, 2)
	GROUP BY h.HourStart
	ORDER BY h.HourStart
END
GO
-- Touch N POS, OneEz and OneF&B call the day's sales under this name; POS terminals call the plain name.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration_TouchNPOS]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration_TouchNPOS]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration_TouchNPOS] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	EXEC dbo.pfMallPOSSalesIntegration @EID, @DocumentDate
END
GO
