-- Johor Premium Outlets: the day's documents of this POS database, one row a sales line (a deposit
-- document without lines as one row), ordered by document, with the document's figures on every line.
-- Deposits: DocumentType DEP with DepositStatus C (collected) or R (refunded) and its payments in
-- DepositCash/Card/Other; on a sale (CSH), Deposit is the deposit used. The POS keeps one currency (MYR).
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT m.DocumentNo, m.DocumentDate, m.DocumentTime, m.DocumentType, m.Terminal, m.Cashier, m.SalesPerson,
		m.TableNo, ISNULL(m.CustCount, 0) AS CustCount, d.StockID,
		ISNULL(d.UomQty, 0) AS UomQty, ISNULL(d.Price, 0) AS Price, ISNULL(d.DiscountD, 0) AS DiscountD, ISNULL(d.ItemTotal, 0) AS ItemTotal,
		m.DepositStatus, ISNULL(m.Deposit, 0) AS Deposit,
		CASE WHEN m.DocumentType = 'DEP' THEN ISNULL(m.Cash, 0) - ISNULL(m.Change, 0) ELSE 0 END AS DepositCash,
		CASE WHEN m.DocumentType = 'DEP' THEN ISNULL(m.Card, 0) ELSE 0 END AS DepositCard,
		CASE WHEN m.DocumentType = 'DEP' THEN ISNULL(m.Other, 0) ELSE 0 END AS DepositOther,
		ISNULL(m.Amount, 0) AS Amount, ISNULL(m.Discount, 0) AS Discount, ISNULL(m.Tax, 0) AS Tax, ISNULL(m.Tax1, 0) AS Tax1,
		ISNULL(m.RoundAmt, 0) AS RoundAmt, ISNULL(m.Cash, 0) AS Cash, ISNULL(m.Card, 0) AS Card, ISNULL(m.Other, 0) AS Other,
		ISNULL(m.Change, 0) AS Change, ISNULL(m.Voucher, 0) AS Voucher, ISNULL(m.Coupon, 0) AS Coupon,
		m.CardType, m.CardNo, m.ApprovalCode, 'MYR' AS Currency, 1 AS ExchangeRate
	FROM dbo.AcCSM m
	LEFT JOIN dbo.AcCSMD d ON d.DocumentNo = m.DocumentNo
	WHERE CAST(m.DocumentDate AS date) = @DocumentDate AND ISNULL(m.IsVoid, 'N') <> 'Y'
	ORDER BY m.DocumentNo, d.ItemNo
END
GO
