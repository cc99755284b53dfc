-- Valmebex: the week's sales of this POS database by product (barcode), numbered from 1: quantity,
-- sales value and unit price, both with GST. Voided documents are left out.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallBrandOutletPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallBrandOutletPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallBrandOutletPOSSalesIntegration] @StaDocumentDate date, @EndDocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT ROW_NUMBER() OVER (ORDER BY d.Barcode) AS NewRowNo, d.Barcode,
		CAST(SUM(d.UomQty) AS decimal(18, 2)) AS UomQty,
		CAST(SUM(d.ItemTotal) AS decimal(18, 2)) AS ItemTotalWGST,
		CAST(MAX(d.Price) AS decimal(18, 2)) AS PriceWGST
	FROM dbo.AcCSM m
	INNER JOIN dbo.AcCSMD d ON d.DocumentNo = m.DocumentNo
	WHERE CAST(m.DocumentDate AS date) BETWEEN @StaDocumentDate AND @EndDocumentDate AND ISNULL(m.IsVoid, 'N') <> 'Y'
	GROUP BY d.Barcode
	ORDER BY d.Barcode
END
GO
