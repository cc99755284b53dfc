-- PellaNo (method 1) and Empire Shopping Gallery: each receipt of the day in this POS database as one row
-- with the columns of the mall's dbo.posmaster, into which the program copies it. Its time is DocumentTime,
-- else DocumentDate. The document's Amount is after discount and before tax: sub_total adds the discount
-- back, grand_total adds tax, the other charge (Tax1) and rounding. A voided receipt is sent too, with
-- sale_status 'VOID' (others 'SALE').
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT DocumentNo AS sale_id, CASE WHEN IsVoid = 'Y' THEN 'VOID' ELSE 'SALE' END AS sale_status,
		DocumentTime AS sale_datetime,
		CAST(Amount + Discount AS decimal(18, 2)) AS sub_total,
		CAST(CASE WHEN Amount + Discount <> 0 THEN Discount * 100 / (Amount + Discount) ELSE 0 END AS decimal(18, 2)) AS discount_percent,
		CAST(Discount AS decimal(18, 2)) AS discount_amount,
		CAST(CASE WHEN Amount <> 0 THEN Tax * 100 / Amount ELSE 0 END AS decimal(18, 2)) AS tax_percent,
		CAST(Tax AS decimal(18, 2)) AS tax_amount,
		CAST(Amount + Tax + Tax1 + RoundAmt AS decimal(18, 2)) AS grand_total
	FROM (SELECT DocumentNo, ISNULL(DocumentTime, DocumentDate) AS DocumentTime, ISNULL(IsVoid, 'N') AS IsVoid, ISNULL(Amount, 0) AS Amount,
			ISNULL(Discount, 0) AS Discount, ISNULL(Tax, 0) AS Tax, ISNULL(Tax1, 0) AS Tax1, ISNULL(RoundAmt, 0) AS RoundAmt
		FROM dbo.AcCSM WHERE CAST(DocumentDate AS date) = @DocumentDate) m
	ORDER BY DocumentNo
END
GO
