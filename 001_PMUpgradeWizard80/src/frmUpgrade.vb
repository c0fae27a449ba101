' Finds an earlier program folder when the form loads and enables the upgrade only after that
' folder passes VerifyPath. GetPreviousProgramPath uses the shared udtGlobal.ProgramFlag to choose
' which family of folders to probe. It records the source version in udtGlobal.iVersionFrom and
' the chosen path in gsPathFROM for later steps. The Upgrade button asks for confirmation before
' calling BeginUpgrade. Errors in the handlers go to GeneralError or GeneralErrorNoDialog, tagged
' with the current method name.
Imports System.IO
Imports DevExpress.XtraEditors

Public Class frmUpgrade
    ''' <summary>
    ''' True while the Load handler runs; its Finally block resets it even when loading throws.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim sMsg As String
    Dim iResponse As Integer = 0

    Private Sub frmUpgrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            GetPreviousProgramPath()

        Catch ex As Exception
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sFuncName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnUpgrade_Click(sender As Object, e As EventArgs) Handles btnUpgrade.Click
        Try
            sMsg = "This process may take several minutes.  Press YES to continue."
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            ' Only a MsgYes answer proceeds; any other answer leaves the form untouched.
            If iResponse = MsgYes Then
                ProgressBar1.Visible = True
                Me.Cursor = Cursors.WaitCursor
                BeginUpgrade()
            End If

        Catch ex As Exception
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sFuncName, ex)
        Finally
            ' Restores the cursor whether BeginUpgrade returns or throws; the progress bar stays
            ' visible either way.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Try
            Application.Exit()

        Catch ex As Exception
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Uses the dialog-free logger, and the Finally block then ends the process whether or
            ' not Application.Exit succeeded.
            GeneralErrorNoDialog(sFuncName, ex)

        Finally
            End
        End Try
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        frmBrowse.ShowDialog()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.ShowDialog()
    End Sub

    Private Sub GetPreviousProgramPath()
        Dim sFolder As String = ""
        Dim bValid As Boolean

        ' Each flag checks its version 7 folder before version 6. With flag 5 and both C:\PMKnits7
        ' and C:\PMKnits6 present, version 7 wins. If no folder matches or the flag is not 1 to 5,
        ' no folder is picked and iVersionFrom keeps its earlier value.
        Select Case udtGlobal.ProgramFlag
            Case 1
                If Directory.Exists("C:\PMBoutique7") Then
                    sFolder = "C:\PMBoutique7"
                    udtGlobal.iVersionFrom = 7
                ElseIf Directory.Exists("C:\PMBoutique6") Then
                    sFolder = "C:\PMBoutique6"
                    udtGlobal.iVersionFrom = 6
                End If

            Case 2
                If Directory.Exists("C:\PMChildsPlay7") Then
                    sFolder = "C:\PMChildsPlay7"
                    udtGlobal.iVersionFrom = 7
                ElseIf Directory.Exists("C:\PMChildsPlay6") Then
                    sFolder = "C:\PMChildsPlay6"
                    udtGlobal.iVersionFrom = 6
                End If
            Case 5
                If Directory.Exists("C:\PMKnits7") Then
                    sFolder = "C:\PMKnits7"
                    udtGlobal.iVersionFrom = 7
                ElseIf Directory.Exists("C:\PMKnits6") Then
                    sFolder = "C:\PMKnits6"
                    udtGlobal.iVersionFrom = 6
                End If
            Case 3
                If Directory.Exists("C:\BraleVex7") Then
                    sFolder = "C:\BraleVex7"
                    udtGlobal.iVersionFrom = 7
                ElseIf Directory.Exists("C:\BraleVex6") Then
                    sFolder = "C:\BraleVex6"
                    udtGlobal.iVersionFrom = 6
                End If
            Case 4
                If Directory.Exists("C:\PMCurves7") Then
                    sFolder = "C:\PMCurves7"
                    udtGlobal.iVersionFrom = 7
                ElseIf Directory.Exists("C:\PMCurves6") Then
                    sFolder = "C:\PMCurves6"
                    udtGlobal.iVersionFrom = 6
                End If
        End Select

        ' VerifyPath reports through bValid. When it is False, gsPathFROM, the text box and
        ' btnUpgrade are left as they were.
        VerifyPath(sFolder, bValid)
        If bValid Then
            gsPathFROM = sFolder
            txtFolder.Text = sFolder
            btnUpgrade.Enabled = True
        End If
    End Sub

End Class
