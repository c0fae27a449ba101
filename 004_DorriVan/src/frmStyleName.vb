Imports System.Reflection

''' <summary>
''' The style name step before printing (GarmentToolbars "tbPrint" sets gbPrintStyle): the saved
''' styles of the garment type are listed in lstStyles (bound by LoadStyleNameArrays); the name typed
''' or picked becomes the style's name on the printed patterns, then the print screen opens.
''' </summary>
Public Class frmStyleName

    Private Sub frmStyleName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsHelpFlag = Me.Name
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadStyleNameArrays()
            LoadStyleNameListBox()
            txtStyleName.Text = udtStyle.StyleName
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.SelectedIndexChanged
        If lstStyles.SelectedIndex >= 0 Then
            txtStyleName.Text = lstStyles.SelectedItem.ToString
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            Dim sName As String = txtStyleName.Text.Trim
            If sName = String.Empty Then
                CustomBox("Please enter a style name.", MsgBoxOk)
                Exit Sub
            End If
            ' The name becomes a file name when the patterns are printed; CheckIllegalChars says
            ' which character is not allowed.
            If CheckIllegalChars(sName) Then Exit Sub
            udtStyle.StyleName = sName

            Me.Dispose()
            If gbPrintStyle Then
                gsFormFlag = "frmPrint"
            Else
                gsFormFlag = gsPrevFormLoadedFlag
            End If
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            gbPrintStyle = False
            Me.Dispose()
            gsFormFlag = gsPrevFormLoadedFlag
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
