Imports System.IO

''' <summary>
''' Lists the drawings the print engine kept in the reprints folder and prints the picked one again
''' through RePrintStyle.
''' </summary>
Friend Class frmReprint

    Private Sub frmReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Text = udtGlobal.ProgramTitle & ": Reprint"
            lstFiles.Items.Clear()
            ' A missing reprints folder is not an error; the list simply stays empty.
            If Directory.Exists(gsReprintsPath) Then
                For Each sFile As String In Directory.GetFiles(gsReprintsPath, "*.las")
                    ' Only the bare file name is listed, so the full path has to be rebuilt from
                    ' gsReprintsPath when printing.
                    lstFiles.Items.Add(Path.GetFileName(sFile))
                Next
            End If
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    Private Sub btnReprint_Click(sender As Object, e As EventArgs) Handles btnReprint.Click
        If lstFiles.SelectedItem Is Nothing Then
            CustomBox("Please select a file to reprint.", MsgBoxOk)
            Exit Sub
        End If
        ' Plain string concatenation, so gsReprintsPath must already end with a path separator for
        ' the rebuilt path to point inside the folder.
        RePrintStyle(gsReprintsPath & lstFiles.SelectedItem.ToString)
        ' The form closes right after one reprint.
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class
