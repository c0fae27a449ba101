Imports System.Reflection

''' <summary>
''' The fit and design defaults screen: ease, neck, shoulder, dart, crotch, sleeve and pant defaults,
''' the shaping spinners (udtDefault), notes and the defaults summary. Done returns to the screen that
''' opened it (GarmentToolbars "tbDefaults" stores it in gsPrevFormLoadedFlag).
''' </summary>
Public Class frmDefaults

    Private Sub frmDefaults_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadDefaultsControlArrays()
            SetFormControls(Me)
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        Try
            ' UnloadPrevFormLoaded does not list this screen, so it disposes itself before the
            ' screen that opened it is shown again.
            gsFormFlag = gsPrevFormLoadedFlag
            gsPrevFormLoadedFlag = "frmDefaults"
            Me.Dispose()
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnReset_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReset.ItemClick
        ' CustomBox style 2 returns 2 for Yes.
        If CustomBox("Reset all defaults to the factory settings?", 2) = 2 Then
            ResetDefaults()
        End If
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' LoadDefaultsControlArrays pointed ctrlPrintLink at this screen's defaults link.
        PrintRTFDocument(True, ctrlPrintLink)
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        GarmentToolbars("tbHelp")
    End Sub

    ''' <summary>
    ''' A shaping spinner sets the fit default that LoadShellDefaultSettings copies into the style settings.
    ''' </summary>
    Private Sub ShapeSpinners_ValueChanged(sender As Object, e As EventArgs) _
        Handles seBArmUpDown.ValueChanged, seBArmLeftRight.ValueChanged, _
        seFArmUpDown.ValueChanged, seFArmLeftRight.ValueChanged, _
        seBPantUpDown.ValueChanged, seBPantLeftRight.ValueChanged, _
        seFPantUpDown.ValueChanged, seFPantLeftRight.ValueChanged

        Dim dValue As Double = CDbl(DirectCast(sender, DevExpress.XtraEditors.SpinEdit).Value)
        Select Case DirectCast(sender, Control).Name
            Case "seBArmUpDown" : udtDefault.BChestLevel = dValue
            Case "seBArmLeftRight" : udtDefault.BChestWidth = dValue
            Case "seFArmUpDown" : udtDefault.FChestLevel = dValue
            Case "seFArmLeftRight" : udtDefault.FChestWidth = dValue
            Case "seBPantUpDown" : udtDefault.BCrotchHeight = dValue
            Case "seBPantLeftRight" : udtDefault.BCrotchWidth = dValue
            Case "seFPantUpDown" : udtDefault.FCrotchHeight = dValue
            Case "seFPantLeftRight" : udtDefault.FCrotchWidth = dValue
        End Select
    End Sub

End Class
