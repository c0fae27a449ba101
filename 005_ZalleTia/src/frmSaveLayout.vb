Imports System.IO

''' <summary>
''' Save Layout: names the layout and writes it as Layouts\&lt;name&gt;.lyt with its thumbnail.
''' The list shows the layouts already recorded.
''' </summary>
Public Class frmSaveLayout
    Private sMsg As String

    Private Sub frmSaveLayout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        LoadSaveLayoutsListBox()
        ' "Drawing 1" is treated like no name, so only a drawing that already has a real name
        ' fills the box, without its extension.
        If gsDrawingName <> "" And gsDrawingName <> "Drawing 1" Then
            txtLayoutName.Text = GetFileNameWithoutExtension(gsDrawingName)
        End If
    End Sub

    Private Sub lstStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstStyles.SelectedIndexChanged
        ' Picking an existing layout copies its name into the box, and saving it then goes through
        ' the replace prompt in btnSave.
        If lstStyles.SelectedIndex >= 0 Then txtLayoutName.Text = lstStyles.Text
    End Sub

    ''' <summary>
    ''' An existing layout file is replaced only after the user agrees.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' The name is trimmed first, so a name of only spaces is rejected as empty.
            Dim sName As String = Trim(txtLayoutName.Text)
            If sName = "" Then
                sMsg = "Please enter a layout name."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
            ' The name becomes part of a file name, so it is checked before any path is built; a
            ' True result stops the save.
            If CheckIllegalChars(sName) Then Exit Sub
            Dim sPath As String = gsSystemPath & "\Layouts\"
            If File.Exists(sPath & sName & ".lyt") Then
                sMsg = "Layout " & sName & " already exists.  Replace it?"
                If CustomBox(sMsg, MsgBoxYesNo) <> MsgYes Then Exit Sub
            End If
            ' The name is recorded in udtLayout before the form hides and SaveCADFile writes to
            ' Layouts\.
            udtLayout.LayoutName = sName
            Me.Hide()
            SaveCADFile(sName, sPath)
            ' The work is marked as saved only after SaveCADFile returns without throwing.
            gbStyleSaved = True
            Me.Dispose()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
End Class
