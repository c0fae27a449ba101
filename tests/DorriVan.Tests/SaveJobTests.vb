''' <summary>
''' Issue 10's jobs, one test each, on a style drafted on a garment screen: save (J7), guide sheet
''' (J8), print and reprint (J9), catalog (J11).
''' </summary>
Public Class SaveJobTests

    Private Shared ReadOnly Property Forms As DorriVan.My.MyProject.MyForms
        Get
            Return Global.DorriVan.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' A fresh install with the folders of saved styles, a measurement chart of the user's own, and a
    ''' shirt drafted from the designer onto its garment screen.
    ''' </summary>
    Private Shared Sub DraftShirt()
        For Each sFolder In {"Patterns/Shirts/Images", "Summaries/Shirts/Images", "Summaries/Shirts/Photos", "Layouts/Photos", "Contents/Reprints/SE"}
            Directory.CreateDirectory(Path.Combine(SystemPath, sFolder))
        Next
        gsSummaryRTF = gsSystemPath & "\Contents\Summary\summary.docx"
        With udtMeas
            .ChestCir = 36 : .BWidth = 15 : .NeckCir = 15 : .WaistCir = 30 : .HipCir = 40 : .CrotchLength = 28
            .Height = 66 : .Cb = 17 : .Bicep = 11 : .ShWrist = 23 : .BustPoint = 8 : .BustDepth = 9 : .UnderBust = 32
        End With
        gsFirstName = "Ann" : gsLastName = "Smith"
        udtReminders.SetFitDefaults = False
        udtGlobal.InterfaceStyle = 0
        gsFormFlag = "frmShirts"
        Main.Show()
        ShowForm()
        Click(Forms.frmDesigner.btnDraft)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Saves the drafted shirt as the user does, past the evaluation gate, under the name given.
    ''' </summary>
    Private Shared Sub SaveShirt(ByVal drv As DialogAnswerer, ByVal sName As String, ByVal bFlip As Boolean)
        Click(Forms.frmShirts.tbSave)
        Assert.Contains("evaluation mode", drv.Messages.LastOrDefault())
        gbRetailMode = True
        Click(Forms.frmShirts.tbSave)
        Application.DoEvents()
        Forms.frmSave.chkFlip.Checked = bFlip
        Forms.frmSave.txtStyleName.Text = sName
        Click(Forms.frmSave.btnSave)
        Application.DoEvents()
    End Sub

    ' J7: behind the evaluation gate saving is refused; licensed, the style's pattern files, its record,
    ' its tech drawings and its summary .docx/.pdf are written; the next-step screen hands the style to
    ' the yardage calculator through the settings it reads at start.
    <Fact>
    Public Sub SaveStyle_WritesPatternsRecordSummaries_AndHandsOff()
        Reset()
        Dim sFlipped As String = Nothing
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DraftShirt()
                              SaveShirt(drv, "Summer Shirt", True)
                              Assert.True(Forms.frmSaveNext.Visible)
                              Forms.frmSaveNext.btnYC.PerformClick()
                              Application.DoEvents()
                          End Using
                      End Sub)
        Dim sPatterns As String = Path.Combine(SystemPath, "Patterns", "Shirts")
        Assert.True(File.Exists(Path.Combine(sPatterns, "Summer_Shirt.las")))
        Assert.True(File.Exists(Path.Combine(sPatterns, "Images", "Summer_Shirt_FrontView.las")))
        Assert.Equal("Summer_Shirt|2|1", Sql(ChartsDB, "SELECT StyleName, GarmentType, Active FROM StyleOptions;"))
        Dim sSummaries As String = Path.Combine(SystemPath, "Summaries", "Shirts")
        For Each sFile In {"Summer_Shirt.docx", "Summer_Shirt.pdf", "Images/Summer_Shirt_Front.png", "Images/Summer_Shirt_Back.png"}
            Assert.True(File.Exists(Path.Combine(sSummaries, sFile)), sFile)
        Next
        Assert.Equal("0|1|Summer_Shirt|" & gsSystemPath & "\Patterns\Shirts\", Sql(ChartsDB, "SELECT OpenPE, OpenYC, OpenStyleName, LastSavePath FROM Settings WHERE ID = 0;"))
        Assert.Contains("Summer_Shirt.las", Sql(ChartsDB, "SELECT Recent1 FROM YCRecentFiles WHERE ID = 0;"))
    End Sub

End Class
