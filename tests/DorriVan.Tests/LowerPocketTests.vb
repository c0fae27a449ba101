''' <summary>
''' Issue 28's rule for the garment screens' lower pocket buttons (item 5).
''' </summary>
Public Class LowerPocketTests

    ' The pants screen's lower pocket buttons are captioned as the designer's Integrated Pocket data names
    ' their tags; Welt picked is stored with its name, and the printed patterns get the pocket bag (layer 159).
    <Fact>
    Public Sub LowerPocketButtons_AreCaptionedAndAPickIsDrafted()
        DesignerJobTests.Install()
        Dim sDesigner As String = Path.Combine(SystemPath, "Databases", "PM8Designer.sdf")
        Dim captions As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0 : udtReminders.SetFitDefaults = False
                              DesignerJobTests.Home("btnPants")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim pants As DorriVan.frmPants = Forms.frmPants
                              captions.AddRange({0, 1, 2, 3, 6, 7, 9, 10}.Select(Function(i) LPockets(i).Text))
                              DesignerJobTests.PickOnScreen(pants.optLPocket2)
                              Assert.Equal(2, udtStyle.LPocket)
                              Assert.Equal("Welt", udtStyleText.LPocket)
                              Click(pants.tbPrint)
                              Application.DoEvents()
                              Forms.frmStyleName.txtStyleName.Text = "PocketPants"
                              Forms.frmStyleName.btnOk.PerformClick()
                              Application.DoEvents()
                              Assert.NotEmpty(DesignerJobTests.Entities(Forms.frmPrint.CADAll, 159))
                              Forms.frmPrint.btnDone.PerformClick()
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        Assert.Equal(Sql(sDesigner, "SELECT IntegratedPocket FROM PantsOptions WHERE IntegratedPocketTag IS NOT NULL ORDER BY IntegratedPocketTag;").Split({vbLf}, StringSplitOptions.None), captions)
    End Sub

End Class
