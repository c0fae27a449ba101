Imports System.IO

''' <summary>
''' Reprint: lists the prints that the print engine keeps in Contents\Reprints\YC\ and prints the
''' one picked again.
''' </summary>
Public Class frmReprint
    ''' <summary>
    ''' Built once when the form is created. lstFiles shows bare file names, so btnPrint rebuilds
    ''' the full path by putting this folder in front.
    ''' </summary>
    Private sReprintPath As String = gsSystemPath & "\Contents\Reprints\YC\"

    Private Sub frmReprint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        lstFiles.Items.Clear()
        ' A missing folder leaves the list empty rather than failing.
        If Directory.Exists(sReprintPath) Then
            For Each sFile As String In Directory.GetFiles(sReprintPath)
                lstFiles.Items.Add(Path.GetFileName(sFile))
            Next
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' With nothing picked, the form stays open so the user can choose again.
        If lstFiles.SelectedIndex < 0 Then
            CustomBox("Please select a layout to reprint.", MsgBoxOk)
            Exit Sub
        End If
        Dim sFile As String = sReprintPath & lstFiles.Text
        ' The form is hidden before RePrintStyle runs and disposed only after it returns.
        Me.Hide()
        RePrintStyle(sFile)
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
End Class
