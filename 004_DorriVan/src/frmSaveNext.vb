''' <summary>
''' A form offering next steps after a save: print, open a style, email, start the external ZendaTia
''' or ZalleTia executable, go back to the welcome form, or quit. Each navigation button sets shared
''' global flags or udtGlobal fields and disposes this form, usually along with frmSave. It then
''' assigns gsFormFlag before calling ShowForm, which depends on that order. The two launch buttons
''' write settings through UpdateSettings and UpdateConfigSettings before starting the executable.
''' </summary>
Public Class frmSaveNext
    Dim iResponse As Integer
    Dim sMsg As String
    Dim bIsLoading As Boolean

    Private Sub frmSaveNext_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            gsHelpFlag = Me.Name
            UnloadPrevFormLoaded()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Set in Finally so the form stays on top and the loading flag clears even when
            ' skinning or unloading the previous form throws.
            TopMost = True
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Each of the five reminder slots fires only when it is switched on and its show value is
        ' zero; a distinct Reminder code is set for each before Reminders is called.
        If udtReminders.RemShow1 = 0 And udtReminders.RemOn1 = True Then
            udtReminders.Reminder = 12
            iResponse = Reminders(1)
        End If

        If udtReminders.RemShow2 = 0 And udtReminders.RemOn2 = True Then
            udtReminders.Reminder = 13
            iResponse = Reminders(1)
        End If

        If udtReminders.RemShow3 = 0 And udtReminders.RemOn3 = True Then
            udtReminders.Reminder = 14
            iResponse = Reminders(1)
        End If

        If udtReminders.RemShow4 = 0 And udtReminders.RemOn4 = True Then
            udtReminders.Reminder = 15
            iResponse = Reminders(1)
        End If

        If udtReminders.RemShow5 = 0 And udtReminders.RemOn5 = True Then
            udtReminders.Reminder = 16
            iResponse = Reminders(1)
        End If

        ' The current form name must be saved as the previous form before gsFormFlag is
        ' overwritten below, or it is lost.
        gsPrevFormLoadedFlag = gsFormFlag
        ' Leaves print mode as the only one of the three style modes that is set.
        gbPrintStyle = True
        gbSaveStyle = False
        gbOpenStyle = False
        Me.Dispose()
        gsFormFlag = "frmPrint"
        ShowForm()
    End Sub

    Private Sub btnOpenStyle_Click(sender As Object, e As EventArgs) Handles btnOpenStyle.Click
        gbOpenStyle = True
        gbSaveStyle = False
        gbPrintStyle = False
        gbOpenWithStyle = True
        ' The style name is copied while udtStyle still holds the saved style, before the forms
        ' are disposed and the catalog is shown.
        gsOpenStyleName = udtStyle.StyleName

        UnloadPrevFormLoaded()
        Me.Dispose()
        frmSave.Dispose()
        gsFormFlag = "frmCatalog"
        ShowForm()
    End Sub

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        frmSave.Dispose()
        Me.Dispose()
        ' ShowDialog blocks, so navigation to the create-style form happens only after the email
        ' form closes.
        frmEmail.ShowDialog()

        gsFormFlag = GetFormNameForCreateStyle()
        ShowForm()
    End Sub

    Private Sub btnPE_Click(sender As Object, e As EventArgs) Handles btnPE.Click
        Try
            gbSaveStyle = False
            udtGlobal.OpenPE = True
            udtGlobal.OpenYC = False
            udtGlobal.LastSavePath = GetGarmentTypeForPatterns(giGarmentType) & "\"

            ' In retail mode the saved style is opened, and the launch is refused if ZendaTia is
            ' already running; otherwise a fixed demo style name is used with no running check.
            Select Case gbRetailMode
                Case True
                    udtGlobal.OpenStyleName = udtStyle.StyleName
                    If CheckIfRunning("ZendaTia") = True Then
                        sMsg = "The Pattern Editor is already open.  Close the Pattern Editor before trying to open this file."
                        CustomBox(sMsg, 1)
                        Return
                    End If
                Case False
                    udtGlobal.OpenStyleName = "PEDemo_Blouse"
            End Select

            ' Settings are written before the process starts, so the style name and LastSavePath
            ' set above are stored first.
            UpdateSettings()
            UpdateConfigSettings()

            ' If the executable is missing, nothing is launched, but the form still moves on to
            ' the create-style screen; Replace swaps backslashes for the platform's directory
            ' separator.
            If System.IO.File.Exists(gsSystemPath & "\ZendaTia.exe") = True Then
                System.Diagnostics.Process.Start((gsSystemPath & "\ZendaTia.exe").Replace("\"c, System.IO.Path.DirectorySeparatorChar))
            End If

            Me.Dispose()
            frmSave.Dispose()
            gsFormFlag = GetFormNameForCreateStyle()
            ShowForm()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnYC_Click(sender As Object, e As EventArgs) Handles btnYC.Click
        Try
            udtGlobal.OpenPE = False
            udtGlobal.OpenYC = True
            udtGlobal.LastSavePath = GetGarmentTypeForPatterns(giGarmentType) & "\"

            ' Mirrors the pattern-editor branch for ZalleTia, but gbSaveStyle is left unchanged
            ' here.
            Select Case gbRetailMode
                Case True
                    udtGlobal.OpenStyleName = udtStyle.StyleName
                    If CheckIfRunning("ZalleTia") = True Then
                        sMsg = "The Yardage Calculator is already open.  Close the Yardage Calculator before trying to open this layout."
                        CustomBox(sMsg, 1)
                        Return
                    End If
                Case False
                    udtGlobal.OpenStyleName = "YCDemoBlouse"
            End Select

            UpdateSettings()
            UpdateConfigSettings()

            If System.IO.File.Exists(gsSystemPath & "\ZalleTia.exe") = True Then
                System.Diagnostics.Process.Start((gsSystemPath & "\ZalleTia.exe").Replace("\"c, System.IO.Path.DirectorySeparatorChar))
            End If

            Me.Dispose()
            frmSave.Dispose()
            gsFormFlag = GetFormNameForCreateStyle()
            ShowForm()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles btnHome.Click
        UnloadPrevFormLoaded()
        Me.Dispose()
        frmSave.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            ' The window state is captured before the settings are written so that it is included
            ' in them.
            udtGlobal.WindowState = Me.WindowState
            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()
            UpdateConfigSettings()
            KillTempFiles()
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' In Finally, so the application exits even if saving settings or deleting temp files
            ' fails; such errors go to GeneralErrorNoDialog instead of stopping the exit.
            Application.Exit()
        End Try
    End Sub

End Class
