-- Stand-in for the POS product's own database: the plainest schema of the tables that part 002's
-- statements and the Mall API scripts read (sales documents AcCSM, their lines AcCSMD, the company
-- profile) and its daily summary report procedure. Run batch by batch (split on GO) against a
-- stand-in database.
IF NOT EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[AcCSM]') AND type in (N'U'))
BEGIN
CREATE TABLE [dbo].[AcCSM](
	[DocumentNo] [nvarchar](30) NOT NULL PRIMARY KEY,
	[DocumentDate] [datetime] NOT NULL,
	[DocumentTime] [datetime] NULL,
	[DocumentType] [nvarchar](10) NULL,
	[Terminal] [nvarchar](20) NULL,
	[Cashier] [nvarchar](30) NULL,
	[SalesPerson] [nvarchar](30) NULL,
	[CustCount] [int] NULL,
	[Amount] [numeric](18, 4) NULL,
	[Discount] [numeric](18, 4) NULL,
	[Tax] [numeric](18, 4) NULL,
	[RoundAmt] [numeric](18, 4) NULL,
	[Cash] [numeric](18, 4) NULL,
	[Card] [numeric](18, 4) NULL,
	[Other] [numeric](18, 4) NULL,
	[Change] [numeric](18, 4) NULL,
	[IsVoid] [nvarchar](1) NULL,
	[TableNo] [nvarchar](10) NULL,
	[Tax1] [numeric](18, 4) NULL,
	[CardType] [nvarchar](20) NULL,
	[CardNo] [nvarchar](30) NULL,
	[ApprovalCode] [nvarchar](20) NULL,
	[Voucher] [numeric](18, 4) NULL,
	[Coupon] [numeric](18, 4) NULL,
	[Deposit] [numeric](18, 4) NULL,
	[DepositStatus] [nvarchar](1) NULL
) ON [PRIMARY]
END
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[AcCSMD]') AND type in (N'U'))
BEGIN
CREATE TABLE [dbo].[AcCSMD](
	[DocumentNo] [nvarchar](30) NOT NULL,
	[ItemNo] [int] NOT NULL,
	[StockID] [nvarchar](30) NULL,
	[Barcode] [nvarchar](30) NULL,
	[UomQty] [numeric](18, 4) NULL,
	[Price] [numeric](18, 4) NULL,
	[DiscountD] [numeric](18, 4) NULL,
	[ItemTotal] [numeric](18, 4) NULL,
	PRIMARY KEY ([DocumentNo], [ItemNo])
) ON [PRIMARY]
END
GO
IF NOT EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[SysCompanyProfile]') AND type in (N'U'))
BEGIN
CREATE TABLE [dbo].[SysCompanyProfile](
	[GSTRegistrationNo] [nvarchar](30) NULL
) ON [PRIMARY]
END
GO
-- The POS product's daily summary report of the documents of a day range, voided ones only in VoidAmount.
-- Part 002 calls it as (terminal, from, to) or as (from, to), which runs it again with no terminal (all of them).
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfRpPOSDailySummary]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfRpPOSDailySummary]
GO
CREATE PROCEDURE [dbo].[pfRpPOSDailySummary] @P1 nvarchar(30), @P2 datetime, @P3 datetime = NULL
AS
BEGIN
	SET NOCOUNT ON;
	IF @P3 IS NULL
		EXEC [dbo].[pfRpPOSDailySummary] NULL, @P1, @P2
	ELSE
		SELECT COUNT(CASE WHEN ISNULL(IsVoid, 'N') <> 'Y' THEN DocumentNo END) AS DocumentCount,
			CAST(ISNULL(SUM(CASE WHEN ISNULL(IsVoid, 'N') <> 'Y' THEN Amount ELSE 0 END), 0) AS decimal(18, 2)) AS TotalSales,
			CAST(ISNULL(SUM(CASE WHEN ISNULL(IsVoid, 'N') <> 'Y' THEN Discount ELSE 0 END), 0) AS decimal(18, 2)) AS Discount,
			CAST(ISNULL(SUM(CASE WHEN ISNULL(IsVoid, 'N') <> 'Y' THEN Tax ELSE 0 END), 0) AS decimal(18, 2)) AS Tax,
			CAST(ISNULL(SUM(CASE WHEN IsVoid = 'Y' THEN Amount ELSE 0 END), 0) AS decimal(18, 2)) AS VoidAmount
		FROM dbo.AcCSM
		WHERE (@P1 IS NULL OR Terminal = @P1) AND CAST(DocumentDate AS date) BETWEEN CAST(@P2 AS date) AND CAST(@P3 AS date)
END
GO
-- The mall's own database of PellaNo (method 1) and Empire Shopping Gallery, made from this script too:
-- dbo.posmaster, one row a receipt, which the program fills.
IF NOT EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[posmaster]') AND type in (N'U'))
BEGIN
CREATE TABLE [dbo].[posmaster](
	[sale_id] [nvarchar](30) NOT NULL PRIMARY KEY,
	[sale_datetime] [datetime] NULL,
	[sale_status] [nvarchar](10) NULL,
	[sub_total] [numeric](18, 4) NULL,
	[discount_percent] [numeric](18, 4) NULL,
	[discount_amount] [numeric](18, 4) NULL,
	[tax_percent] [numeric](18, 4) NULL,
	[tax_amount] [numeric](18, 4) NULL,
	[grand_total] [numeric](18, 4) NULL
) ON [PRIMARY]
END
GO
