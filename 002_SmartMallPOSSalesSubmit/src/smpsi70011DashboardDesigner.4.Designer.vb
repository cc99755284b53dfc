Partial Class smpsi70011DashboardDesigner
    Inherits DevExpress.XtraEditors.XtraForm

End Class
