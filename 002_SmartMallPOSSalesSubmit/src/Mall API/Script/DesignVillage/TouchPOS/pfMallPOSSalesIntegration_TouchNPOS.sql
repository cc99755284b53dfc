-- Design Village: the day's sales of this POS database, one row an hour (00 to 23, an hour without sales as
-- zeros, so that every terminal's hours find their row): receipts, pax, sales, GST, discount, service
-- charge (Tax1) and the payments by kind: cash net of change, card by CardType (NETS, VISA, MASTER,
-- AMEX; other cards with the other payments), vouchers. GSTRegistered is Y when the company profile
-- holds a GST number. Voided documents are left out.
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
		ISNULL(SUM(m.CustCount), 0) AS NoPax,
		CAST(ISNULL(SUM(m.Amount), 0) AS decimal(18, 2)) AS GTOSales,
		CAST(ISNULL(SUM(m.Tax), 0) AS decimal(18, 2)) AS GSTAmt,
		CAST(ISNULL(SUM(m.Discount), 0) AS decimal(18, 2)) AS Discount,
		CAST(ISNULL(SUM(m.Tax1), 0) AS decimal(18, 2)) AS ServiceCharge,
		CAST(ISNULL(SUM(m.Cash - ISNULL(m.Change, 0)), 0) AS decimal(18, 2)) AS PayBD_Cash,
		CAST(ISNULL(SUM(CASE WHEN m.CardType = 'NETS' THEN m.Card ELSE 0 END), 0) AS decimal(18, 2)) AS PayBD_NETS,
		CAST(ISNULL(SUM(CASE WHEN m.CardType = 'VISA' THEN m.Card ELSE 0 END), 0) AS decimal(18, 2)) AS PayBD_Visa,
		CAST(ISNULL(SUM(CASE WHEN m.CardType = 'MASTER' THEN m.Card ELSE 0 END), 0) AS decimal(18, 2)) AS PayBD_Master,
		CAST(ISNULL(SUM(CASE WHEN m.CardType = 'AMEX' THEN m.Card ELSE 0 END), 0) AS decimal(18, 2)) AS PayBD_Amex,
		CAST(ISNULL(SUM(m.Voucher), 0) AS decimal(18, 2)) AS PayBD_Voucher,
		CAST(ISNULL(SUM(ISNULL(m.Other, 0) + CASE WHEN m.CardType IN ('NETS', 'VISA', 'MASTER', 'AMEX') THEN 0 ELSE ISNULL(m.Card, 0) END), 0) AS decimal(18, 2)) AS PayBD_Others,
		g.GSTRegistered
	FROM Hours h
	CROSS JOIN (SELECT CASE WHEN EXISTS (SELECT 1 FROM dbo.SysCompanyProfile WHERE ISNULL(GSTRegistrationNo, '') <> '') THEN 'Y' ELSE 'N' END AS GSTRegistered) g
	LEFT JOIN dbo.AcCSM m ON CAST(m.DocumentDate AS date) = @DocumentDate AND ISNULL(m.IsVoid, 'N') <> 'Y'
		AND SUBSTRING(CONVERT(varchar(8), m.DocumentTime, 108), 1, 2) = SUBSTRING(CONVERT(varchar(8), h.HourStart, 108), 1, 2)
	GROUP BY h.HourStart, g.GSTRegistered
	ORDER BY h.HourStart
END
GO
