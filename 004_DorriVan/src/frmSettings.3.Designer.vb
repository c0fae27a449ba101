Partial Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

End Class
