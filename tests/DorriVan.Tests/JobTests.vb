<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job, each through the program's own default forms and modules as a user meets them,
''' after the start-up that My.MyApplication runs.
''' </summary>
Public Class JobTests

    ' The main window opens with the saved state and size and, on quit, saves its state and the
    ' settings and backs up the charts database.
    <Fact>
    Public Sub MainWindow_OpensAtSavedSize_AndQuitSavesItsState()
        Dim iState As Integer = -1
        Reset("UPDATE Config SET WindowState = 0, formMainX = 30, formMainY = 40, formMainWidth = 1400, formMainHeight = 900 WHERE ID = 0;")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Main.Show()
                              Application.DoEvents()
                              Assert.Equal(If(udtDisplay.Width < 1200, udtDisplay.Width - 100, 1400), Main.Width)
                              Assert.Equal(udtGlobal.ProgramTitle, Main.Text)
                              Main.WindowState = FormWindowState.Maximized
                              iState = CInt(Main.WindowState)
                              udtGlobal.OpenStyleName = "Blouse"
                              Main.Close()
                          End Using
                      End Sub)
        Assert.Equal(iState.ToString, Sql(ChartsDB, "SELECT WindowState FROM Config WHERE ID = 0;"))
        Assert.Equal("Blouse", Sql(ChartsDB, "SELECT OpenStyleName FROM Settings WHERE ID = 0;"))
        Assert.True(File.Exists(Path.Combine(SystemPath, "BackUp", "PMT8Charts.sdf")))
    End Sub

    ' The admin code reveals the developer buttons; x2 and x4 show the measured length doubled
    ' and quadrupled.
    <Fact>
    Public Sub MainWindow_AdminMode_ShowsMeasuredLengthButtons()
        Reset()
        RunOnUiThread(Sub()
                          Main.Show()
                          gbReleaseMode = False
                          Click(Main.sbAdmin)
                          Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Always, Main.btnX2.Visibility)
                          gdObjLength = 3.25
                          Click(Main.btnX2)
                          Assert.Equal("6.5", Main.sbShowMeas.Caption)
                          Click(Main.btnX4)
                          Assert.Equal("13", Main.sbShowMeas.Caption)
                          Main.Close()
                      End Sub)
    End Sub

    ' A folder picked in the tree lists its files, a file picked is previewed, and Delete
    ' removes it after the user confirms.
    <Fact>
    Public Sub OpenFiles_ListsPreviewsAndDeletesAFile()
        Reset()
        Dim sFolder As String = Path.Combine(SystemPath, "Patterns")
        Dim sFile As String = Path.Combine(sFolder, "Square.las")
        RunOnUiThread(Sub()
                          Using cad As New CADEngine.NET.CADControl
                              cad.AddLine(0, 0, 4, 0)
                              cad.AddLine(4, 0, 4, 4)
                              cad.SaveLAS(sFile)
                          End Using
                          Using drv As New DialogAnswerer
                              Main.Show()
                              Dim frm As New DorriVan.frmOpen
                              frm.Show()
                              Dim node As TreeNode = frm.tvOpenFiles.Nodes.Add("Patterns")
                              node.Tag = sFolder
                              frm.tvOpenFiles.SelectedNode = node
                              Assert.Equal({"Square.las"}, frm.lvwFiles.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                              frm.lvwFiles.Items(0).Selected = True
                              Raise(frm.lvwFiles, "OnClick", EventArgs.Empty)
                              Assert.False(frm.CAD1.IsDrawingEmpty())
                              Click(frm.btnDelete)
                              Assert.Single(drv.Messages)
                              frm.Close()
                              Main.Close()
                          End Using
                      End Sub)
        Assert.False(File.Exists(sFile))
    End Sub

    ' On the full screen, Flip Up/Down turns the selection over top to bottom and Flip
    ' Left/Right side to side, each about the middle of the selection.
    <Fact>
    Public Sub FullScreen_FlipsTheSelectionAsItsButtonSays()
        Reset()
        RunOnUiThread(Sub()
                          Using cad As New CADEngine.NET.CADControl
                              cad.AddLine(0, 0, 4, 2)
                              cad.SaveLAS(Path.Combine(SystemPath, "Contents", "Temp.las"))
                          End Using
                          Using drv As New DialogAnswerer
                              Main.Show()
                              gsFormFlag = "frmFullScreen"
                              ShowForm()
                              ' As the garment toolbar's Full Screen leaves it.
                              Dim full As DorriVan.frmFullScreen = Forms.frmFullScreen
                              gActiveCAD = full.CADAll
                              Dim h As Integer
                              Dim x, y As Double
                              full.btnSelectAll.PerformClick()
                              full.btnFlipUpDown.PerformClick()
                              full.CADAll.First(h)
                              full.CADAll.GetPoint(h, 0, x, y)
                              Assert.Equal({0.0, 2.0}, {Math.Round(x, 6), Math.Round(y, 6)})
                              full.btnSelectAll.PerformClick()
                              full.btnFlipLeftRight.PerformClick()
                              full.CADAll.First(h)
                              full.CADAll.GetPoint(h, 0, x, y)
                              Assert.Equal({4.0, 2.0}, {Math.Round(x, 6), Math.Round(y, 6)})
                              Main.Close()
                          End Using
                      End Sub)
    End Sub

    ' Each help page is written for its topic: an index entry, a setting of the dictionary,
    ' an article and a glossary term.
    <Fact>
    Public Sub Help_WritesThePageOfEachTopic()
        Reset()
        GenerateHelpHTML("Back Up Files")
        Assert.Contains("BackUp folder", File.ReadAllText(gsHelpHTML))
        GenerateSettingsHTML("Seam Allowance")
        Assert.Contains("allowance added around each pattern piece", File.ReadAllText(Path.Combine(SystemPath, "Contents", "HTML", "Settings.htm")))
        CreateArticle("Understanding Ease", False)
        Assert.Contains("Understanding Ease", File.ReadAllText(gsArticleHTML))
        GenerateGlossaryHTML("armscye", False)
        Assert.Contains("Armscye", File.ReadAllText(Path.Combine(SystemPath, "Contents", "HTML", "Glossary.htm")))
        ' The fitting pants article of edition 4 (the knit one) leaves the edition the program runs as.
        udtGlobal.ProgramFlag = 4
        CreateArticle("Fitting Pants", False)
        Assert.Contains("Drafting the Fitting Pants", File.ReadAllText(gsArticleHTML))
        Assert.Equal(4, udtGlobal.ProgramFlag)
    End Sub

    ' With no connection the support ticket is written to TechSupport.txt with the fields the
    ' user filled in.
    <Fact>
    Public Sub TechSupport_WithoutConnection_WritesTheTicket()
        Reset()
        Dim SendTicket As Action(Of String) =
            Sub(sName) RunOnUiThread(Sub()
                                         Using drv As New DialogAnswerer
                                             Main.Show()
                                             Dim frm As New DorriVan.frmTechSupport
                                             frm.Show()
                                             gbInternetConnection = False
                                             frm.txtName.Text = sName
                                             frm.txtEmail.Text = "ann@example.com"
                                             frm.txtTelephone.Text = "555-0100"
                                             frm.txtComments.Text = "The sleeve is too long."
                                             Click(frm.btnEmail)
                                             frm.Close()
                                             Main.Close()
                                         End Using
                                     End Sub)
        SendTicket("Ann Smith")
        Dim sTicket As String = File.ReadAllText(Path.Combine(SystemPath, "TechSupport.txt"))
        Assert.Contains("Ann Smith", sTicket)
        Assert.Contains("The sleeve is too long.", sTicket)
        ' A user name with a character that a file name cannot hold still sends the ticket; the log
        ' copy takes the name with that character replaced.
        File.WriteAllText(Path.Combine(SystemPath, "error.txt"), "disk full")
        SendTicket("Ann/Bob Smith")
        Assert.Contains("Ann/Bob Smith", File.ReadAllText(Path.Combine(SystemPath, "TechSupport.txt")))
        Assert.True(File.Exists(Path.Combine(SystemPath, "error_Ann_Bob Smith.txt")))
    End Sub

    ' The settings screen shows the saved settings; a changed option is saved and read back
    ' after a restart.
    <Fact>
    Public Sub Settings_ShowsSavesAndReadsBackAfterRestart()
        Reset("UPDATE Settings SET Units = 1, FontName = 'Arial' WHERE ID = 0;")
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              Main.Show()
                              Dim frm As New DorriVan.frmSettings
                              frm.Show()
                              Assert.True(frm.optUnits1.Checked)
                              Assert.Equal("Arial", frm.cboFont.Text)
                              frm.optUnits0.Checked = True
                              Raise(frm.optUnits0, "OnClick", EventArgs.Empty)
                              Click(frm.btnSave)
                              frm.Close()
                              Main.Close()
                          End Using
                      End Sub)
        udtGlobal.iUnits = 1
        LoadSettings()
        Assert.Equal(0, udtGlobal.iUnits)
        Assert.Equal("Inches", udtGlobal.sUnits)
    End Sub

    ' The text height is shown in the chosen units, and the inch list offers the usual sizes.
    <Fact>
    Public Sub Settings_ShowsTheTextHeightInTheChosenUnits()
        For Each iUnits In {1, 0}
            Reset("UPDATE Settings SET Units = " & iUnits & ", TextHeight = 0.2 WHERE ID = 0;")
            RunOnUiThread(Sub()
                              Using drv As New DialogAnswerer
                                  Main.Show()
                                  Dim frm As New DorriVan.frmSettings
                                  frm.Show()
                                  Assert.Equal((0.2 * udtGlobal.dUnits).ToString, frm.cboHeight.Text)
                                  If iUnits = 0 Then Assert.Contains(0.2, frm.cboHeight.Items.Cast(Of Double)())
                                  frm.Close()
                                  Main.Close()
                              End Using
                          End Sub)
        Next
    End Sub

    ' The about box shows the program and version, a message box returns the user's answer
    ' and an error is logged to messages.txt without a dialog.
    <Fact>
    Public Sub AboutMessageBoxAndErrorLog()
        Reset()
        RunOnUiThread(Sub()
                          Main.Show()
                          Using frm As New DorriVan.frmAbout
                              frm.Show()
                              Assert.Equal("Version: 8.0.1.3", frm.lblVersion.Text)
                          End Using
                          Using drv As New DialogAnswerer
                              drv.Answers.Enqueue(False)
                              Assert.Equal(MsgNo, CustomBox("Save the chart?", MsgBoxYesNo))
                              Assert.Equal(MsgYes, CustomBox("Save the chart?", MsgBoxYesNo))
                              Assert.Equal({"Save the chart?", "Save the chart?"}, drv.Messages)
                              Main.Close()
                          End Using
                      End Sub)
        GeneralErrorNoDialog("TestRoutine", New InvalidOperationException("disk full"))
        Dim sLog As String = File.ReadAllText(Path.Combine(SystemPath, "messages.txt"))
        Assert.Contains("TestRoutine", sLog)
        Assert.Contains("disk full", sLog)
    End Sub

End Class
