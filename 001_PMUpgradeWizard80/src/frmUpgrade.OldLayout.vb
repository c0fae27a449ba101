Imports DevExpress.XtraEditors.Filtering.Templates

''' <summary>
''' An older layout of frmUpgrade, whose default instance module code uses; its controls stay Friend or wider.
''' </summary>
Public Class frmUpgradeOldLayout
End Class
