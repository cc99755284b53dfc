-- NEX: the day's sales of this POS database as one row: the hour of the last receipt, receipts, sales,
-- GST, discount and pax. Voided documents are left out.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT @EID AS EID, CONVERT(varchar(8), @DocumentDate, 112) AS DocumentDate,
		ISNULL(SUBSTRING(CONVERT(varchar(8), MAX(DocumentTime), 108), 1, 2), '00') AS [Hour],
		COUNT(*) AS DocumentCount,
		CAST(ISNULL(SUM(Amount), 0) AS decimal(18, 2)) AS TotalSales,
		CAST(ISNULL(SUM(Tax), 0) AS decimal(18, 2)) AS GSTAmt,
		CAST(ISNULL(SUM(Discount), 0) AS decimal(18, 2)) AS Discount,
		ISNULL(SUM(CustCount), 0) AS NoPax
	FROM dbo.AcCSM
	WHERE CAST(DocumentDate AS date) = @DocumentDate AND ISNULL(IsVoid, 'N') <> 'Y'
END
GO
