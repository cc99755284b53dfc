-- the Starling Z-report: the day's totals of this POS database as one row (the program adds every
-- terminal's row and prints it through POSData.mrt). SumAmount is before the bill discount, TotalSales
-- and SumTotalNet after it, SumTotalNet also without GST (Tax) and service charge (Tax1). Voided
-- documents are left out.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegrationZReport]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegrationZReport]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegrationZReport] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT COUNT(*) AS NoOfTransaction, CAST(ISNULL(SUM(Amount), 0) AS decimal(18, 2)) AS TotalSales,
		CAST(ISNULL(SUM(Cash - ISNULL(Change, 0)), 0) AS decimal(18, 2)) AS SumCash, CAST(ISNULL(SUM(Card), 0) AS decimal(18, 2)) AS SumCard, CAST(ISNULL(SUM(ISNULL(Other, 0) + ISNULL(Voucher, 0)), 0) AS decimal(18, 2)) AS SumOther,
		CAST(ISNULL(SUM(Amount + ISNULL(Discount, 0)), 0) AS decimal(18, 2)) AS SumAmount, CAST(ISNULL(SUM(Discount), 0) AS decimal(18, 2)) AS SumBillDiscount,
		CAST(ISNULL(SUM(Tax), 0) AS decimal(18, 2)) AS SumTax, CAST(ISNULL(SUM(Tax1), 0) AS decimal(18, 2)) AS SumTax1, CAST(ISNULL(SUM(RoundAmt), 0) AS decimal(18, 2)) AS SumCentBalance,
		CAST(ISNULL(SUM(Amount - ISNULL(Tax, 0) - ISNULL(Tax1, 0)), 0) AS decimal(18, 2)) AS SumTotalNet
	FROM dbo.AcCSM
	WHERE CAST(DocumentDate AS date) = @DocumentDate AND ISNULL(IsVoid, 'N') <> 'Y'
END
GO
