Imports System.Reflection

''' <summary>
''' The licence screen, opened inside the main window when no valid licence is found. It tells what
''' evaluation mode withholds and lets the user go on evaluating. Activation asks the licence server
''' about the licence ID entered; this screen writes no licence, so the program stays in evaluation
''' mode whatever the answer (a licence is read only from the licence file at start-up).
''' </summary>
Public Class frmLicense1

    Private Sub frmLicense1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Text = udtGlobal.ProgramTitle
            lblInfo.Text = udtGlobal.ProgramTitle & " is running in evaluation mode." & vbCrLf & vbCrLf &
                "In evaluation mode measurement charts, styles and patterns cannot be saved or printed, " &
                "the guide sheet and the summaries show samples, and the Pattern Editor and the Yardage " &
                "Calculator open demonstration styles."
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Dim iLicenseID As Integer
        Try
            If Not Integer.TryParse(txtLicenseID.Text.Trim, iLicenseID) OrElse iLicenseID <= 0 OrElse txtProductKey.Text.Trim = String.Empty Then
                CustomBox("Please enter your licence ID and your product key.", 1)
                Exit Sub
            End If

            If Not gbInternetConnection Then
                CustomBox("Activation needs an internet connection.  The program stays in evaluation mode.", 1)
                Exit Sub
            End If

            If modLicenseServer.IsLicenseActive(udtGlobal.Program, iLicenseID) Then
                CustomBox("The licence server knows this licence.  Restart the program after installing your licence file.", 1)
            Else
                CustomBox("The licence server did not confirm this licence.  The program stays in evaluation mode.", 1)
            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnEvaluate_Click(sender As Object, e As EventArgs) Handles btnEvaluate.Click
        Try
            Me.Dispose()
            gsFormFlag = "frmWelcome"
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

End Class
