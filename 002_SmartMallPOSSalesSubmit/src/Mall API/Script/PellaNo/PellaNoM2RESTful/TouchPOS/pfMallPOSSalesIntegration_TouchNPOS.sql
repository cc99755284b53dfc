-- PellaNo (method 2, the mall's web service): each receipt of the day in this POS database as one row with
-- the fields of the receipt the program sends. Its time is DocumentTime, else DocumentDate. The document's
-- Amount is after discount and before tax: SubTotal adds the discount back, GrandTotal adds GST, the service
-- charge (Tax1) and rounding. A voided receipt is sent too, with IsVoid 'Y'; the POS keeps no test
-- receipts, so IsTest is 'N'.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT DocumentNo AS ReceiptNo, DocumentTime AS ReceiptDateAndTime,
		CAST(Amount + Discount AS decimal(18, 2)) AS SubTotal,
		CAST(CASE WHEN Amount + Discount <> 0 THEN Discount * 100 / (Amount + Discount) ELSE 0 END AS decimal(18, 2)) AS DiscountPercent,
		CAST(Discount AS decimal(18, 2)) AS DiscountAmount,
		CAST(CASE WHEN Amount <> 0 THEN Tax * 100 / Amount ELSE 0 END AS decimal(18, 2)) AS GstPercent,
		CAST(Tax AS decimal(18, 2)) AS GstAmount,
		CAST(CASE WHEN Amount <> 0 THEN Tax1 * 100 / Amount ELSE 0 END AS decimal(18, 2)) AS ServiceChargePercent,
		CAST(Tax1 AS decimal(18, 2)) AS ServiceChargeAmount,
		CAST(Amount + Tax + Tax1 + RoundAmt AS decimal(18, 2)) AS GrandTotal,
		'N' AS IsTest, IsVoid
	FROM (SELECT DocumentNo, ISNULL(DocumentTime, DocumentDate) AS DocumentTime, ISNULL(IsVoid, 'N') AS IsVoid, ISNULL(Amount, 0) AS Amount,
			ISNULL(Discount, 0) AS Discount, ISNULL(Tax, 0) AS Tax, ISNULL(Tax1, 0) AS Tax1, ISNULL(RoundAmt, 0) AS RoundAmt
		FROM dbo.AcCSM WHERE CAST(DocumentDate AS date) = @DocumentDate) m
	ORDER BY DocumentNo
END
GO
