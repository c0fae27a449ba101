Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Starts True, so the window counts as loading until something clears it.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private iResponse As Integer = 0 ' set to 1 to insert symbol
    Private iSymPlaceDirection As Integer = -1
    Private bScaleProportional As Boolean = True
    Private iScaleDirection As Integer = 1
    Private TempColor As Color = Color.Empty ' global variable to pass the color to subsequent operations (rows)
    Private TempWidth As Integer = -1 ' global variable to pass the width to subsequent operations (rows)
    Private TempStyle As Integer = -1 ' global variable to pass the style to subsequent operations (rows)

    ' call-out-header specific data
    Private iCHWidth As Integer = -1 ' global variable with header line width
    Private iCHStyle As Integer = -1 ' global variable with header line style
    Private iCHLayer As Integer = -1 ' global variable with header layer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Release components only when disposing; on the finalizer path they may already be
        ' finalized, and components is Nothing if the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
