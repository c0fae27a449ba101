''' <summary>
''' The drawing rule for pieces drafted before a chart is opened (the program lets a user draft
''' then): their points are not numbers, and the drawing area leaves them out.
''' </summary>
Public Class NoChartDrawingRuleTests

    ' From a fresh start with no chart opened, the shirt drafted and shown full screen: the view
    ' zooms to what it can draw (its window is a number) and a line drawn there is in view.
    <Fact>
    Public Sub FullScreen_DraftedWithoutAChart_KeepsDrawing()
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Main.Show()
                              Application.DoEvents()
                              Dim full As DorriVan.frmFullScreen = DesignerJobTests.ShirtOnFullScreen()
                              full.btnLineTool.PerformClick()
                              full.CADAll.SetXYPoint(-40, -40)
                              full.CADAll.SetXYPoint(-30, -30)
                              full.btnZoomAll.PerformClick()
                              Dim x0, y0, x1, y1 As Double
                              full.CADAll.GetCurrentZoom(x0, y0, x1, y1)
                              Assert.True(x0 <= -40 AndAlso y0 <= -40 AndAlso x1 >= -30 AndAlso y1 >= -30, x0 & "," & y0 & " " & x1 & "," & y1)
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

End Class
