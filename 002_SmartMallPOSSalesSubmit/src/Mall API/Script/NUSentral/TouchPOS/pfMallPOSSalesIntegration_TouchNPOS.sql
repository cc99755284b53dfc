-- NU Sentral: the day's sales of this POS database, one row an hour (00 to 23, an hour without sales
-- as zeros, so that every terminal's hours find their row): receipts, sales, GST, discount and pax.
-- Voided documents are left out.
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
		COUNT(m.DocumentNo) AS DocumentCount,
		CAST(ISNULL(SUM(m.Amount), 0) AS decimal(18, 2)) AS TotalSales,
		CAST(ISNULL(SUM(m.Tax), 0) AS decimal(18, 2)) AS GSTAmt,
		CAST(ISNULL(SUM(m.Discount), 0) AS decimal(18, 2)) AS Discount,
		ISNULL(SUM(m.CustCount), 0) AS NoPax
	FROM Hours h
	LEFT JOIN dbo.AcCSM m ON CAST(m.DocumentDate AS date) = @DocumentDate AND ISNULL(m.IsVoid, 'N') <> 'Y'
		AND SUBSTRING(CONVERT(varchar(8), m.DocumentTime, 108), 1, 2) = SUBSTRING(CONVERT(varchar(8), h.HourStart, 108), 1, 2)
	GROUP BY h.HourStart
	ORDER BY h.HourStart
END
GO
