' Decides at startup whether the program runs licensed or in evaluation mode, then routes to the
' first form. StartProgram probes the internet connection. Only when the ini file exists does it
' read the license ID, refresh the status online when connected in release mode, and load the
' license record. StatusChanged receives that result and forces it to False when the ID or
' password is missing. It then sets gbRetailMode and the title, shows the main form, and opens the
' units form on a first launch, an update prompt or the welcome form on later launches, or the
' license form when unlicensed.
Imports System.IO

Module modLicense

    ''' <summary>
    ''' Shared by both routines: StartProgram leaves the ini path in sFileName, and StatusChanged
    ''' reuses sMsg and iResponse for the update prompt.
    ''' </summary>
    Dim sMsg As String
    Dim iResponse As Integer
    Dim sFileName As String

    Friend Sub StartProgram()

        Try


            'Test for internet connection
            gbInternetConnection = IsConnectionAvailable()

            'Test for ini file and return retail status
            sFileName = gsSystemPath & "\" & GetINIFile()

            Dim result As Boolean
            ' With no ini file, result stays False and no license lookup runs, so StatusChanged
            ' goes straight to evaluation mode.
            If System.IO.File.Exists(sFileName) Then
                GetLicenseID()
                If gbInternetConnection And gbReleaseMode Then
                    GetCurrentLicenseStatus()
                End If
                result = LoadLicenseRecord()
            Else
                result = False
            End If

            'Set the library license status
            StatusChanged(result)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Public Sub StatusChanged(ByVal result As Boolean)

        ' This runs before the Try, so an exception here is not handled in this method; when the
        ' call comes from StartProgram, that routine's handler catches it.
        Dim sLink As String = GetDownloadLink()

        'Check to ensure the license file has the correct information
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = String.Empty Then
            result = False
        End If

        Try
            gbRetailMode = result

            'Set the Program title
            udtGlobal.ProgramTitle = "PatternMaster " & udtGlobal.ProgramShortName & " - " & udtGlobal.LastUpdate
            If Not gbRetailMode Then
                udtGlobal.ProgramTitle = "PatternMaster " & udtGlobal.ProgramShortName & " Evaluation"
            End If

            frmMain.Show()
            udtGlobal.ResetPEToolbar = False

            If gbRetailMode Then
                ' LaunchInstance being False marks a first launch. It is set True before
                ' UpdateConfigSettings runs, and the update check happens only on later launches.
                If Not udtGlobal.LaunchInstance Then
                    udtGlobal.LaunchInstance = True
                    UpdateConfigSettings()

                    'Set Hidden Folders
                    SetHiddenFolders()

                    'Show Units Form
                    gsFormFlag = "frmUnits"
                    ShowForm()
                Else
                    If gbInternetConnection Then
                        ' And does not short-circuit, so CheckForUpdate is called even outside
                        ' release mode or when the update reminder is off.
                        If CheckForUpdate() And gbReleaseMode And udtReminders.CheckUpdate Then
                            gbShowUpdate = True
                            sMsg = "There is an update for this program available.  Would you like to close this program and download this update?"
                            iResponse = CustomBox(sMsg, 2)
                            If iResponse = 2 Then
                                Process.Start(sLink)
                                ' Settings are saved on a best-effort basis; whatever happens, the
                                ' End in the Finally block terminates the process immediately, so
                                ' nothing after this point runs.
                                Try
                                    'Save program global settings
                                    udtGlobal.WindowState = frmMain.WindowState
                                    If gbShowHelp Then
                                        frmHelp.Close()
                                    End If
                                    UpdateSettings()
                                    UpdateConfigSettings()
                                    KillTempFiles()
                                Catch ex As Exception
                                    Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
                                    GeneralErrorNoDialog(sProcName, ex)
                                Finally
                                    'Closing and Releasing all resources
                                    End
                                End Try

                            Else
                                gsFormFlag = "frmWelcome"
                                ShowForm()
                            End If
                        Else
                            gsFormFlag = "frmWelcome"
                            ShowForm()
                        End If
                    Else
                        gsFormFlag = "frmWelcome"
                        ShowForm()
                    End If
                End If
            Else
                With frmLicense1
                    .MdiParent = frmMain
                    .Show()
                End With
            End If

            'Set system cursor to default
            frmMain.Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
