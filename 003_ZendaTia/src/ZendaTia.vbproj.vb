Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

End Class
