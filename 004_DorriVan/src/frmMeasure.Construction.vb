' Partial DevExpress form class that builds its designer controls on construction, keeps
' per-instance flags and a photo folder path, and releases designer components when disposed.
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Class Level Constant Declarations "

#End Region

#Region " Class Level Arrays "

#End Region

#Region " Class Level Variable Declarations "
    Private bIsLoading As Boolean = True
    Private iResponse As Integer = 0
    Private bChartSaved As Boolean = False
    ''' <summary>
    ''' Built once per form from the global system path, and ends in a backslash so file names can
    ''' be appended directly.
    ''' </summary>
    Private ReadOnly sPhotoPath As String = gsSystemPath & "\Charts\Photos\"

#End Region

#Region " Class Level Type Declarations "

#End Region

#Region " Structures and Enumerated Declarations "

#End Region

#Region " Event Handlers "

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes designer components only when disposing and they exist; the base dispose runs
        ' either way.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
