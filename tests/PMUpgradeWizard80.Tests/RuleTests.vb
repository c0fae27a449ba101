''' <summary>
''' The rules the jobs rest on: the version read from the folder's path text, what a v6 source
''' changes beyond a v7 one, the folders Browse refuses, and the edition-bound steps of the upgrade.
''' </summary>
<Collection("Wizard")>
Public Class RuleTests

    <Fact>
    Public Sub VerifyPath_TakesTheVersionFromThePathText()
        Reset()
        ' Any 7 in the path makes it v7, even beside a 6; a path with neither is refused.
        Dim sBoth As String = MakeOldFolder(Path.Combine("Archive6", "BraleVex7"), 7)
        Dim sNone As String = MakeOldFolder("BraleVex", 7)
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              Dim bValid As Boolean = False
                              VerifyPath(sBoth, bValid)
                              Assert.True(bValid)
                              Assert.Equal(7, udtGlobal.iVersionFrom)

                              bValid = False
                              VerifyPath(sNone, bValid)
                              Assert.False(bValid)
                              Assert.Equal({"A valid import file could not be found.  Please select another location or contact us for assistance."}, drv.Messages)
                          End Using
                      End Sub)
    End Sub

    <Fact>
    Public Sub Browse_RefusesAnEmptyPathAndAFolderWithoutDatabases()
        Reset()
        Dim sNoDatabases As String = Path.Combine(Root, "TailorMade7")
        Directory.CreateDirectory(Path.Combine(sNoDatabases, "Patterns"))
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              Wizard.Show()
                              drv.BrowsePaths.Enqueue("")
                              drv.BrowsePaths.Enqueue(sNoDatabases)
                              Wizard.btnBrowse.PerformClick()
                              Assert.Equal(3, drv.Messages.Count)
                              Assert.StartsWith("Please select the location of the previous version of the ", drv.Messages(1))
                              Assert.Matches("^.+ v8 can import only from .+ v6 or .+ v7\.", drv.Messages(2))
                              Assert.False(Wizard.btnUpgrade.Enabled)
                              Assert.Equal("", Wizard.txtFolder.Text)
                              Assert.Null(gsPathFROM)
                          End Using
                      End Sub)
    End Sub

    ''' <summary>
    ''' Takes the folder as Browse does (VerifyPath, then gsPathFROM) and runs the upgrade; returns the
    ''' messages shown.
    ''' </summary>
    Private Shared Function UpgradeFrom(ByVal sOld As String) As List(Of String)
        Dim oMessages As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              Dim bValid As Boolean = False
                              VerifyPath(sOld, bValid)
                              gsPathFROM = sOld
                              BeginUpgrade()
                              oMessages.AddRange(drv.Messages)
                          End Using
                      End Sub)
        Return oMessages
    End Function

    <Fact>
    Public Sub Upgrade_FromV6_DropsTheProgramKeysAndSplitsOffThePhotos()
        Reset()
        Dim sOld As String = MakeOldFolder("BraleVex6", 6)
        Assert.Matches("^Upgrade from \w+ 6 to \w+ v8 has been completed\.$", Assert.Single(UpgradeFrom(sOld).Select(Function(m) m.Split({vbNewLine}, StringSplitOptions.None)(0))))

        For Each sTable In {"Charts", "StyleOptions", "StyleText", "StyleSettings", "StyleSettings2"}
            Assert.DoesNotContain("Program", Columns(ChartsDB, sTable))
        Next
        Assert.Equal("Anna|36.5" & vbLf & "Beth|40.0", Sql(ChartsDB, "SELECT ChartName, Bust FROM Charts ORDER BY ChartName;"))
        Assert.Equal("Blouse" & vbLf & "Skirt", Sql(ChartsDB, "SELECT StyleName FROM StyleSettings2 ORDER BY StyleName;"))
        Assert.Equal("", Sql(ChartsDB, "SELECT name FROM sqlite_master WHERE name = 'StylePhotos';"))
        Assert.Equal("2", Sql(ChartsDB, "SELECT COUNT(*) FROM PEStyles;"))
        ' The photos file starts as a copy of the charts file and keeps only StylePhotos, without Program.
        Assert.Equal("StylePhotos", Sql(PhotosDB, "SELECT name FROM sqlite_master WHERE type = 'table' ORDER BY name;"))
        Assert.DoesNotContain("Program", Columns(PhotosDB, "StylePhotos"))
        Assert.Equal("Blouse|14", Sql(PhotosDB, "SELECT StyleName, GarmentType FROM StylePhotos;"))
    End Sub

    <Fact>
    Public Sub Upgrade_BoutiqueFromV7_FixesTheGarmentTypeAndKeepsItsPEStyles()
        Reset("PMB")
        Dim sOld As String = MakeOldFolder("PMBoutique7", 7, "PMB",
            "CREATE TABLE PEStyles (Name NVARCHAR(100), LineType INT, Width INT, Color FLOAT); INSERT INTO PEStyles VALUES ('Mine', 1, 2, 3);")
        Assert.Single(UpgradeFrom(sOld))

        For Each sTable In {"StyleOptions", "StyleText", "StyleSettings", "StyleSettings2"}
            Assert.Equal("Blouse|21" & vbLf & "Skirt|3", Sql(ChartsDB, "SELECT StyleName, GarmentType FROM " & sTable & " ORDER BY StyleName;"))
        Next
        Assert.Equal("Mine|1|2|3.0", Sql(ChartsDB, "SELECT Name, LineType, Width, Color FROM PEStyles;"))
    End Sub

    <Fact>
    Public Sub Upgrade_WithoutBackUpFolder_StopsBeforeTheDatabasesWithAnErrorReport()
        Reset()
        Directory.Delete(Path.Combine(SystemPath, "BackUp"))
        Dim sOld As String = MakeOldFolder("BraleVex7", 7)

        Dim oMessages As List(Of String) = UpgradeFrom(sOld)

        ' The backup is not guarded, so the error ends the whole upgrade: no completion message, the
        ' current database untouched, the report logged in error.txt.
        Assert.Single(oMessages)
        Assert.Matches("Error \d+: BeginUpgrade", oMessages(0))
        Assert.Equal("1", Sql(ChartsDB, "SELECT COUNT(*) FROM Charts;"))    ' only the shipped Sample Measurements chart
        Assert.Matches("Error \d+: BeginUpgrade", File.ReadAllText(Path.Combine(SystemPath, "error.txt")))
        Assert.False(Directory.Exists(Path.Combine(SystemPath, "Patterns")))
    End Sub

End Class
