<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job, each through the wizard's own default forms as a user meets them.
''' </summary>
<Collection("Wizard")>
Public Class JobTests

    ' On load the wizard looks for the previous install; without one it asks for the location
    ' and Upgrade stays off.
    <Fact>
    Public Sub Load_WithoutPreviousInstall_AsksForTheLocationAndKeepsUpgradeOff()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              Wizard.Show()
                              Assert.StartsWith("Please select the location of the previous version of the ", Assert.Single(drv.Messages))
                              Assert.False(Wizard.btnUpgrade.Enabled)
                              Assert.Equal("", Wizard.txtFolder.Text)
                          End Using
                      End Sub)
    End Sub

    ' Browse with a valid older folder fills the path box and turns Upgrade on.
    <Fact>
    Public Sub Browse_ValidFolder_FillsThePathAndEnablesUpgrade()
        Reset()
        Dim sOld As String = MakeOldFolder("BraleVex7", 7)
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              drv.OpenAndBrowse(sOld)
                              Assert.Equal(1, drv.Messages.Count)
                              Assert.Equal(sOld, Wizard.txtFolder.Text)
                              Assert.Equal(sOld, gsPathFROM)
                              Assert.True(Wizard.btnUpgrade.Enabled)
                              Assert.Equal(7, udtGlobal.iVersionFrom)
                          End Using
                      End Sub)
    End Sub

    ' Upgrade after YES turns the v7 databases into the current ones and copies the folders.
    <Fact>
    Public Sub Upgrade_FromV7_ConvertsTheDatabasesAndCopiesTheFolders()
        Reset()
        Sql(ChartsDB, "UPDATE Config SET WindowState = 2;")
        Dim sOld As String = MakeOldFolder("BraleVex7", 7)
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              drv.OpenAndBrowse(sOld)
                              drv.Answers.Enqueue(MsgYes)
                              Wizard.btnUpgrade.PerformClick()
                              Assert.Equal(3, drv.Messages.Count)
                              Assert.StartsWith("This process may take several minutes.", drv.Messages(1))
                              Assert.Matches("^Upgrade from \w+ 7 to \w+ v8 has been completed\.", drv.Messages(2))
                              Assert.False(Wizard.ProgressBar1.Visible)
                              Assert.Equal(2, Wizard.ProgressBar1.Value)
                          End Using
                      End Sub)

        Assert.True(File.Exists(Path.Combine(SystemPath, "BackUp", "PMT8Charts.sdf")))
        Assert.Equal("Anna|36.5" & vbLf & "Beth|40.0", Sql(ChartsDB, "SELECT ChartName, Bust FROM Charts ORDER BY ChartName;"))
        Assert.Contains("Gender", Columns(ChartsDB, "Charts"))
        Assert.Contains("CollectionName", Columns(ChartsDB, "StyleOptions"))
        Assert.Contains("TopKneeLen", Columns(ChartsDB, "Defaults"))
        ' The window settings: defaults for the columns added, the current WindowState kept.
        Assert.Equal("500|200|1280|720|2", Sql(ChartsDB, "SELECT formMainX, formMainY, formMainWidth, formMainHeight, WindowState FROM Config WHERE ID = 0;"))
        Assert.Equal("1|1", Sql(ChartsDB, "SELECT Upgraded, PrintSquare FROM Settings WHERE ID = 0;"))
        Assert.Equal("Default|0|0|-16777216.0" & vbLf & "TraceMode|0|4|-4194112.0", Sql(ChartsDB, "SELECT Name, LineType, Width, Color FROM PEStyles;"))
        ' Tailor Made does not take the Boutique garment type fix.
        Assert.Equal("14", Sql(ChartsDB, "SELECT GarmentType FROM StyleOptions WHERE StyleName = 'Blouse';"))
        Assert.Equal("Blouse|14", Sql(PhotosDB, "SELECT StyleName, GarmentType FROM StylePhotos;"))
        Assert.Equal("blouse pattern", File.ReadAllText(Path.Combine(SystemPath, "Patterns", "Blouse.pat")))
        Assert.True(File.Exists(Path.Combine(SystemPath, "Patterns", "Skirt.pat")))
        Assert.Equal("chart Beth", File.ReadAllText(Path.Combine(SystemPath, "Charts", "Misses", "Beth.cht")))
        Assert.False(File.Exists(Path.Combine(SystemPath, "error.txt")))
        Assert.True(udtGlobal.Upgraded)
    End Sub

    ' Upgrade where a folder cannot be copied (a file named Patterns stands where the folder goes):
    ' the error is shown, and the upgrade is neither reported complete nor marked as done.
    <Fact>
    Public Sub Upgrade_FolderCannotBeCopied_IsNotMarkedAsDone()
        Reset()
        File.WriteAllText(Path.Combine(SystemPath, "Patterns"), "")
        Dim sOld As String = MakeOldFolder("BraleVex7", 7)
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              drv.OpenAndBrowse(sOld)
                              drv.Answers.Enqueue(MsgYes)
                              Wizard.btnUpgrade.PerformClick()
                              Assert.Contains(drv.Messages, Function(m) m.Contains("CopyPatternFiles"))
                              Assert.DoesNotContain(drv.Messages, Function(m) m.StartsWith("Upgrade from"))
                          End Using
                      End Sub)

        Assert.False(udtGlobal.Upgraded)
        Assert.NotEqual("1", Sql(ChartsDB, "SELECT Upgraded FROM Settings WHERE ID = 0;"))
    End Sub

    ' Help writes the help page and opens the help window.
    <Fact>
    Public Sub Help_WritesTheHelpPageAndOpensTheWindow()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              Wizard.Show()
                              Wizard.btnHelp.PerformClick()
                              Assert.True(drv.HelpShown)
                              ' The help window disposes itself on Close; the main window is usable again.
                              Assert.True(Wizard.Enabled)
                          End Using
                      End Sub)
        Dim sHtml As String = File.ReadAllText(Path.Combine(SystemPath, "Contents", "HTML", "Help.html"))
        Assert.Contains("<title>Upgrade Wizard Help", sHtml)
        Assert.Contains("style-blue-dashed", sHtml)
        Assert.EndsWith("</html>", sHtml.TrimEnd())
    End Sub

End Class

''' <summary>
''' Done ends the whole process, so it runs in a child process: this test assembly started as
''' a program (DoneRunner), which starts the wizard from its entry point and presses Done.
''' </summary>
<Collection("Wizard")>
Public Class DoneJobTest

    <Fact>
    Public Sub Done_EndsTheProgram()
        Reset()
        Dim sExe As String = New Uri(GetType(DoneJobTest).Assembly.CodeBase).LocalPath
        Dim bMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
        Dim psi As New ProcessStartInfo(If(bMono, "mono", sExe), If(bMono, """" & sExe & """ ", "") & """" & SystemPath & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            Dim bEnded As Boolean = p.WaitForExit(60000)
            If Not bEnded Then p.Kill()
            Assert.True(bEnded)
            Assert.Equal("Done pressed", p.StandardOutput.ReadToEnd().Trim())
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

End Class
