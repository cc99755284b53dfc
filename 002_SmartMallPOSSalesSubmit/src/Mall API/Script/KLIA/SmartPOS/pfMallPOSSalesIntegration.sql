-- KLIA2: the day's sales of this POS database as one row (EID, date yyyyMMdd, receipt count,
-- sales amount), which the program writes as a line of the mall's CSV file. Voided documents are left out.
IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[pfMallPOSSalesIntegration]') AND type in (N'P', N'PC'))
DROP PROCEDURE [dbo].[pfMallPOSSalesIntegration]
GO
CREATE PROCEDURE [dbo].[pfMallPOSSalesIntegration] @EID nvarchar(30), @DocumentDate date
AS
BEGIN
	SET NOCOUNT ON;
	SELECT @EID AS EID, CONVERT(varchar(8), @DocumentDate, 112) AS DocumentDate, COUNT(*) AS DocumentCount,
		CAST(ISNULL(SUM(Amount), 0) AS decimal(18, 2)) AS TotalSales
	FROM dbo.AcCSM
	WHERE CAST(DocumentDate AS date) = @DocumentDate AND ISNULL(IsVoid, 'N') <> 'Y'
END
GO
