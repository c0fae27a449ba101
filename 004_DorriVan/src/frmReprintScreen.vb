''' <summary>
''' The reprint screen (shared with the pattern editor, which shows it as a dialog) takes the
''' catalog's place here: CatalogRePrintBtn hides the catalog and shows it as a screen. When it
''' closes, by Reprint or Cancel, the screen it came from is shown again.
''' </summary>
Partial Class frmReprint

    Private Sub frmReprint_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If gsFormFlag = "frmReprint" Then
            gsFormFlag = gsPrevFormLoadedFlag
            ShowForm()
        End If
    End Sub

End Class
