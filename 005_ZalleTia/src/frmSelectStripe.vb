''' <summary>
''' Picks the saved stripe/plaid that Show Stripe/Plaid draws on the layout.
''' </summary>
Public Class frmSelectStripe
    Private Sub frmSelectStripe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        LoadSelectStripesListBox()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With nothing picked, the form stays open for another choice.
        If lstStripes.SelectedIndex < 0 Then
            CustomBox("Please select a stripe/plaid pattern.", MsgBoxOk)
            Exit Sub
        End If
        ' The trimmed name is stored for the caller, and the OK result tells it that a stripe was
        ' chosen; Cancel sets neither.
        udtStripe.StripePlaidName = Trim(lstStripes.Text)
        Me.DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
End Class
