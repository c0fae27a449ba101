' Builds a help HTML file on each load and shows it in an embedded browser, falling back to a
' blank page when that file is absent.
Imports System.IO

Public Class frmHelp

    Private sMsg As String
    Private iResponse As Integer
    Private sHTMLName As String = modGlobals.gsSystemPath & "\Contents\HTML\Help.html"

    Private Sub frmHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(modStructures.udtGlobal.SkinName)

        ' The existence check below covers the case where generation left no file at the path.
        GenerateHelpHTML(sHTMLName)
        If File.Exists(sHTMLName) Then
            webHelp.Navigate(sHTMLName)
        Else
            webHelp.Navigate("about:blank")
        End If
        ' Only the Metropolis skin enlarges the form; other skins keep the designed size.
        Select Case udtGlobal.SkinName
            Case "Metropolis"
                Me.Height += 40
                Me.Width += 25
        End Select
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        webHelp.Dispose()
        Me.Dispose()
    End Sub

End Class
