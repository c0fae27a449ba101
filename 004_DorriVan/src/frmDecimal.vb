''' <summary>
''' The decimal table of the garment toolbars (tbDecimal): the fractions of an inch in 32nds with
''' their decimal value and their length in centimeters.
''' </summary>
Public Class frmDecimal

    Private Sub frmDecimal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        lvwDecimals.Items.Clear()
        For i As Integer = 1 To 32
            ' The fraction is shown in lowest terms: 8/32 is 1/4.
            Dim iNum As Integer = i, iDen As Integer = 32
            While iNum Mod 2 = 0 And iDen > 1
                iNum \= 2
                iDen \= 2
            End While
            Dim dInch As Double = i / 32
            Dim oItem As New ListViewItem(If(iDen = 1, iNum.ToString, iNum & "/" & iDen))
            oItem.SubItems.Add(dInch.ToString("0.00000"))
            oItem.SubItems.Add((dInch * 2.54).ToString("0.000"))
            lvwDecimals.Items.Add(oItem)
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
