Imports System.IO
Imports System.Reflection

''' <summary>
''' The home screen (launch screen). Each button names the screen to open in gsFormFlag and leaves
''' through ShowForm, as the toolbars do; a garment button opens the designer for that garment when
''' the interface style is 0 (ShowForm decides). The Pattern Editor and the Yardage Calculator are
''' started as their own programs from the program folder.
''' </summary>
Public Class frmWelcome

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Text = udtGlobal.ProgramTitle
            lblTitle.Text = udtGlobal.ProgramTitle
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every screen button carries the form flag of its screen in Tag.
    ''' </summary>
    Private Sub ScreenButtons_Click(sender As Object, e As EventArgs) _
        Handles btnMeasure.Click, btnSlopers.Click, btnShirts.Click, btnJackets.Click, btnJumpsuits.Click, _
        btnPants.Click, btnAccessories.Click, btnCatalog.Click, btnWildStyles.Click, btnClients.Click, _
        btnSettings.Click

        Try
            ' A garment chosen here starts a new style, not one loaded from the catalog.
            gbOpenFromDesigner = False
            gbLoadStyle = False

            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()

            gsFormFlag = CStr(DirectCast(sender, Control).Tag)
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts ZendaTia.exe (Pattern Editor) or ZalleTia.exe (Yardage Calculator) without a style to
    ''' open: the hand-off flags are cleared and saved first, because the started program reads them.
    ''' </summary>
    Private Sub ProgramButtons_Click(sender As Object, e As EventArgs) Handles btnPE.Click, btnYC.Click
        Try
            Dim sProgram As String = CStr(DirectCast(sender, Control).Tag)

            If CheckIfRunning(sProgram) Then
                CustomBox(DirectCast(sender, Control).Text & " is already open.", MsgBoxOk)
                Exit Sub
            End If

            udtGlobal.OpenPE = False
            udtGlobal.OpenYC = False
            UpdateSettings()
            UpdateConfigSettings()

            Dim sExe As String = gsSystemPath & "\" & sProgram & ".exe"
            If File.Exists(sExe) Then
                Process.Start(sExe.Replace("\"c, Path.DirectorySeparatorChar))
            Else
                CustomBox(sExe & " was not found.", MsgBoxOk)
            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' frmMain's FormClosing saves the settings and removes the temporary files.
        frmMain.Close()
    End Sub

End Class
