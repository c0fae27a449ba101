Partial Public Class frmMeasure

    Inherits DevExpress.XtraEditors.XtraForm

End Class
