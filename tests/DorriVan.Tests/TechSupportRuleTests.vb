''' <summary>
''' The rule the support job rests on: the support window's top bar shows the commands the user clicks.
''' </summary>
Public Class TechSupportRuleTests

    ' The top bar's links are given a width and a paint style: each button shows its caption on the bar,
    ' at least as wide as the caption, and Done clicked there closes the window.
    <Fact>
    Public Sub TopBar_ShowsItsButtonsWithCaptions_AndDoneCloses()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Dim frm As New DorriVan.frmTechSupport
                              frm.Show()
                              Dim bar As ToolStrip = frm.barDockControlTop.Controls.OfType(Of ToolStrip)().Single()
                              Dim buttons = bar.Items.Cast(Of ToolStripItem)().Where(Function(t) t.Visible AndAlso t.Placement = ToolStripItemPlacement.Main).ToList()
                              For Each sCaption In {"Log", "Email", "Help", "Done"}
                                  Dim item As ToolStripItem = buttons.Single(Function(t) t.Text = sCaption)
                                  Assert.True(item.DisplayStyle.HasFlag(ToolStripItemDisplayStyle.Text), sCaption)
                                  Assert.True(item.Width >= TextRenderer.MeasureText(sCaption, item.Font).Width, sCaption)
                              Next
                              buttons.Single(Function(t) t.Text = "Done").PerformClick()
                              Assert.True(frm.IsDisposed)
                          End Using
                      End Sub)
    End Sub

End Class
