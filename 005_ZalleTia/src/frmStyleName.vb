''' <summary>
''' Save to style: lists the styles (with their saved layouts) and records the current layout under
''' the style picked.
''' </summary>
Public Class frmStyleName
    Private Sub frmStyleName_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        LoadStylesListBox()
        udtStyle.StyleName = ""
    End Sub

    Private Sub tvStyles_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvStyles.AfterSelect
        'Only a style (a root node) can take the layout
        If e.Node.Parent Is Nothing Then
            udtStyle.StyleName = e.Node.Text
            giGarmentType = CInt(e.Node.Tag)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If udtStyle.StyleName = "" Then
            CustomBox("Please select a style.", MsgBoxOk)
            Exit Sub
        End If
        SaveLayoutRecord()
        udtStyle.LayoutSaved = True
        UpdateStyleRecord()
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
End Class
