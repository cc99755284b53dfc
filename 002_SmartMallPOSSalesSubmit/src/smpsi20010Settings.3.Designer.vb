Partial Class smpsi20010Settings
    Inherits DevExpress.XtraEditors.XtraForm

End Class
