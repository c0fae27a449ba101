''' <summary>
''' The rule for the garment screens' option captions, for the option families the caption test of
''' EaseCatalogTests leaves: a button picked stores its caption as the style's text.
''' </summary>
Public Class OptionCaptionTests

    ' The shirt screen's hem treatment and waist fit buttons are captioned as the designer database names
    ' the choice each one's index selects, and the Godets button picked drafts the godet (layer 142) that
    ' the drafting draws for that name.
    <Fact>
    Public Sub HemAndWaistFitButtons_AreCaptionedAsTheirChoices()
        DesignerJobTests.Install()
        Dim sDesigner As String = Path.Combine(SystemPath, "Databases", "PM8Designer.sdf")
        Dim captions As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              udtGlobal.InterfaceStyle = 0
                              DesignerJobTests.Home("btnShirts")
                              Click(Forms.frmDesigner.btnDraft)
                              Application.DoEvents()
                              Dim shirts As DorriVan.frmShirts = Forms.frmShirts
                              captions.AddRange(HemBtns.Skip(1).Take(5).Concat(WaistFitBtns.Skip(1)).Select(Function(b) b.Text))
                              Assert.Empty(DesignerJobTests.Entities(shirts.CAD1, 142))
                              DesignerJobTests.PickOnScreen(shirts.optHem4)
                              Assert.Equal(4, udtStyle.HemlineTreatment)
                              Assert.NotEmpty(DesignerJobTests.Entities(shirts.CAD1, 142))
                              shirts.Dispose()
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        Assert.Equal(Sql(sDesigner, "SELECT HemlineTreatment FROM UpperStyleOptions WHERE HemlineTreatmentTag > 0 ORDER BY HemlineTreatmentTag;" &
                                    "SELECT WaistFit FROM UpperStyleOptions WHERE WaistFitTag > 0 ORDER BY WaistFitTag;").Split({vbLf}, StringSplitOptions.None), captions)
    End Sub

End Class
