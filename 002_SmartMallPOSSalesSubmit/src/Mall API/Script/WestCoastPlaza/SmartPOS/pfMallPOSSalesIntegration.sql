-- West Coast Plaza: the day's sales of this POS database as one row, from which the program builds the
-- mall's pipe-delimited line: first and last receipt, receipt count, gross sales (before discount),
-- tax, discount, rounding and net sales. The POS keeps no service charge or other taxes and charges,
-- so those are 0. Voided documents are left out.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT @EID AS EID, CONVERT(varchar(8), @DocumentDate, 112) AS DocumentDate,
		MIN(DocumentNo) AS OPEN_RECEIPT, MAX(DocumentNo) AS CLOSE_RECEIPT, COUNT(*) AS TOTAL_RECEIPT,
		CAST(ISNULL(SUM(Amount + ISNULL(Discount, 0)), 0) AS decimal(18, 2)) AS GROSS_SALES,
		CAST(ISNULL(SUM(Tax), 0) AS decimal(18, 2)) AS TAX, 0 AS MISC_TAX, 0 AS SVR_CHARGE, 0 AS MISC_CHARGE,
		CAST(ISNULL(SUM(Discount), 0) AS decimal(18, 2)) AS DISCOUNT,
		CAST(ISNULL(SUM(RoundAmt), 0) AS decimal(18, 2)) AS ROUNDING_AMT,
		CAST(ISNULL(SUM(Amount), 0) AS decimal(18, 2)) AS NET_SALES
	FROM dbo.AcCSM
	WHERE CAST(DocumentDate AS date) = @DocumentDate AND ISNULL(IsVoid, 'N') <> 'Y'
END
GO
