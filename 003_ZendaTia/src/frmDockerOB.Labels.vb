' Declares ten public Label fields on a DevExpress XtraForm; being WithEvents, each stays Nothing
' until assigned, and assigning a label moves any Handles-clause handlers from the old control to
' the new one.
Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm
    Public WithEvents Label67 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents _Label16_4 As System.Windows.Forms.Label
    Public WithEvents _Label16_3 As System.Windows.Forms.Label
    Public WithEvents _Label16_2 As System.Windows.Forms.Label
    Public WithEvents _Label16_5 As System.Windows.Forms.Label
    Public WithEvents Label71 As System.Windows.Forms.Label
    Public WithEvents Label72 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
