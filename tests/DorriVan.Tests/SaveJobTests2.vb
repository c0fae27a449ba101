''' <summary>
''' Rules of the save and reprint jobs (issue 10) found by running them by hand.
''' </summary>
Public Class SaveJobTests2

    Private Shared ReadOnly Property Forms As DorriVan.My.MyProject.MyForms
        Get
            Return Global.DorriVan.My.MyProject.Forms
        End Get
    End Property

    ' The summary's tables are sized in inches, the unit the summary document is set to: a shirt's
    ' summary is a few pages, not a page per table row.
    <Fact>
    Public Sub SaveStyle_SummaryTablesTakeAFewPages()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              SaveJobTests.DraftShirt()
                              SaveJobTests.SaveShirt(drv, "Summer Shirt", False)
                          End Using
                      End Sub)
        Dim sPdf As String = File.ReadAllText(Path.Combine(SystemPath, "Summaries", "Shirts", "Summer_Shirt.pdf"))
        Dim iPages As Integer = Text.RegularExpressions.Regex.Matches(sPdf, "/Type\s*/Page\b").Count
        Assert.InRange(iPages, 1, 8)
    End Sub

    ' The reprint screen takes the catalog's place; cancelling it brings the catalog back.
    <Fact>
    Public Sub Reprint_Cancel_BringsBackTheCatalog()
        Reset()
        gsReprintsPath = gsSystemPath & "\Contents\Reprints\SE\"
        Directory.CreateDirectory(Path.Combine(SystemPath, "Contents", "Reprints", "SE"))
        File.WriteAllText(Path.Combine(SystemPath, "Contents", "Reprints", "SE", "Kept.las"), "LAS 1" & vbLf)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              gbRetailMode = True
                              Main.Show()
                              gsFormFlag = "frmCatalog"
                              ShowForm()
                              Click(Forms.frmCatalog.btnReprint)
                              Assert.False(Forms.frmCatalog.Visible)
                              Assert.Equal("Kept.las", Forms.frmReprint.lstFiles.Items(0).ToString())
                              Forms.frmReprint.btnCancel.PerformClick()
                              Assert.True(Forms.frmCatalog.Visible)
                          End Using
                      End Sub)
    End Sub

End Class
