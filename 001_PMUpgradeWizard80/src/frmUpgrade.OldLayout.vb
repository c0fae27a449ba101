Imports DevExpress.XtraEditors.Filtering.Templates

''' <summary>
''' Module code uses this form's default instance, so its controls must stay Friend or wider.
''' </summary>
Public Class frmUpgrade
End Class
