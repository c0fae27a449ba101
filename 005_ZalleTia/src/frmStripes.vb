''' <summary>
''' Stripe/plaid setup: names a repeat with up to ten vertical (width) and ten horizontal (length)
''' stripes, previews it on its own CAD control and keeps it in the Stripes table.
''' </summary>
Public Class frmStripes
    Private sMsg As String

    ''' <summary>
    ''' The preview routines draw on gActiveCAD, so it points at this form's CAD1 while the form is
    ''' open; the main drawing is left untouched.
    ''' </summary>
    Private Sub frmStripes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gActiveCAD = CAD1
            LoadControlArrays()
            ClearStripes()
            LoadStripesListBox()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub frmStripes_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        gActiveCAD = frmYardage.CAD1
    End Sub

    Private Sub lstStripes_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstStripes.SelectedIndexChanged
        If lstStripes.SelectedIndex >= 0 Then
            LoadStripePlaid()
        End If
    End Sub

    ''' <summary>
    ''' A new count enables that many rows; there are ten rows, so larger counts stop at ten.
    ''' </summary>
    Private Sub txtNumHStripes_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtNumHStripes.Leave
        udtStripe.NumHorzStripes = Math.Min(CInt(Val(txtNumHStripes.Text)), 10)
        EnableStripeTextBoxes()
    End Sub

    Private Sub txtNumVStripes_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtNumVStripes.Leave
        udtStripe.NumVertStripes = Math.Min(CInt(Val(txtNumVStripes.Text)), 10)
        EnableStripeTextBoxes()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        If CheckStripesInput() Then
            PreviewStripe()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If CheckStripesInput() Then
            SaveStripe()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If lstStripes.SelectedIndex < 0 Then
            sMsg = "Please select the stripe/plaid to delete."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If
        sMsg = "Delete stripe/plaid record " & lstStripes.Text & "?"
        If CustomBox(sMsg, MsgBoxYesNo) = MsgYes Then
            udtStripe.StripePlaidName = Trim(lstStripes.Text)
            DeleteStripeRecord()
            ClearStripes()
            LoadStripesListBox()
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        ClearStripes()
    End Sub

    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.Click
        gActiveCAD = frmYardage.CAD1
        Me.Dispose()
    End Sub
End Class
