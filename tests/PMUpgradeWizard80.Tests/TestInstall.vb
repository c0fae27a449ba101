Imports System.Threading

''' <summary>
''' The wizard's install folder for the tests and the older data folders it upgrades from, all made
''' in one temp folder per run. The names carry no digits, because the wizard reads the old version
''' from the digits of a folder path.
''' </summary>
Friend Module TestInstall

    Friend ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "pmuwtests-" &
        New String(Guid.NewGuid().ToString("N").Select(Function(c) If(Char.IsDigit(c), ChrW(AscW(c) + 55), c)).ToArray()))

    Friend ReadOnly SystemPath As String = Path.Combine(Root, "install")

    ''' <summary>
    ''' Makes a fresh install folder for the edition (its .ini, the current charts and photos
    ''' databases, BackUp and Contents\HTML) and points the wizard at it as its start would:
    ''' the paths beside the exe, GetDataSources, the skin.
    ''' </summary>
    Friend Sub Reset(Optional ByVal sAbbr As String = "PMT")
        If Directory.Exists(SystemPath) Then Directory.Delete(SystemPath, True)
        Directory.CreateDirectory(Path.Combine(SystemPath, "Databases"))
        Directory.CreateDirectory(Path.Combine(SystemPath, "BackUp"))
        Directory.CreateDirectory(Path.Combine(SystemPath, "Contents", "HTML"))

        Dim sSchemas As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Databases")
        Sql(Path.Combine(SystemPath, sAbbr & "8.ini"), File.ReadAllText(Path.Combine(sSchemas, "PMT8.ini.sql")))
        Sql(Path.Combine(SystemPath, "Databases", sAbbr & "8Charts.sdf"), File.ReadAllText(Path.Combine(sSchemas, "PMT8Charts.sql")))
        Sql(Path.Combine(SystemPath, "Databases", "PM8Photos.sdf"), File.ReadAllText(Path.Combine(sSchemas, "PM8Photos.sql")))

        gsSystemPath = SystemPath
        gsNewDBPath = gsSystemPath & "\Databases\"
        gsPathFROM = Nothing
        intMsgReturn = 0
        udtGlobal = New NewGlobalSetting
        GetDataSources()
        udtGlobal.SkinName = "Metropolis"
    End Sub

    ''' <summary>
    ''' The wizard's main window: the default instance of frmUpgrade, which the modules also use.
    ''' </summary>
    Friend ReadOnly Property Wizard As PMUpgradeWizard80.frmUpgrade
        Get
            Return Global.PMUpgradeWizard80.My.MyProject.Forms.frmUpgrade
        End Get
    End Property

    Friend ReadOnly Property ChartsDB As String
        Get
            Return Path.Combine(SystemPath, "Databases", udtGlobal.ProgramAbbr & "8Charts.sdf")
        End Get
    End Property

    Friend ReadOnly Property PhotosDB As String
        Get
            Return Path.Combine(SystemPath, "Databases", "PM8Photos.sdf")
        End Get
    End Property

    ''' <summary>
    ''' Makes an older version's data folder under the run's root: Databases\[Abbr][v]Charts.sdf with
    ''' a few chart and style rows (GarmentType 14 on the first style), the photos (v7:
    ''' PM7Photos.sdf; v6: a StylePhotos table in the charts file, and every keyed table carries the
    ''' Program column in its key), and a few files in Patterns\ and Charts\.
    ''' </summary>
    Friend Function MakeOldFolder(ByVal sName As String, ByVal iVersion As Integer, Optional ByVal sAbbr As String = "PMT",
                                  Optional ByVal sExtraSql As String = "") As String
        Dim sFolder As String = Path.Combine(Root, sName)
        If Directory.Exists(sFolder) Then Directory.Delete(sFolder, True)
        Directory.CreateDirectory(Path.Combine(sFolder, "Databases"))
        Directory.CreateDirectory(Path.Combine(sFolder, "Patterns"))
        Directory.CreateDirectory(Path.Combine(sFolder, "Charts", "Misses"))
        File.WriteAllText(Path.Combine(sFolder, "Patterns", "Blouse.pat"), "blouse pattern")
        File.WriteAllText(Path.Combine(sFolder, "Patterns", "Skirt.pat"), "skirt pattern")
        File.WriteAllText(Path.Combine(sFolder, "Charts", "Anna.cht"), "chart Anna")
        File.WriteAllText(Path.Combine(sFolder, "Charts", "Misses", "Beth.cht"), "chart Beth")

        Dim bV6 As Boolean = (iVersion = 6)
        Dim sProg As String = If(bV6, ", Program NVARCHAR(10)", "")
        Dim sKey As String = If(bV6, ", CONSTRAINT PK__{0} PRIMARY KEY ({1}, Program)", "")
        Dim sVal As String = If(bV6, ", 'PMT6'", "")
        Dim sStyleRows As String = "('Blouse', 14" & sVal & "), ('Skirt', 3" & sVal & ")"
        Dim s As New Text.StringBuilder
        s.AppendLine("CREATE TABLE Config (ID INT PRIMARY KEY, WindowState INT);")
        s.AppendLine("INSERT INTO Config VALUES (0, 0);")
        s.AppendLine("CREATE TABLE Settings (ID INT PRIMARY KEY, LastOpenPath NVARCHAR(200));")
        s.AppendLine("INSERT INTO Settings VALUES (0, 'old');")
        s.AppendLine("CREATE TABLE Charts (ChartName NVARCHAR(50), Bust FLOAT" & sProg & String.Format(sKey, "Charts__0000000000008265", "ChartName") & ");")
        s.AppendLine("INSERT INTO Charts VALUES ('Anna', 36.5" & sVal & "), ('Beth', 40" & sVal & ");")
        For Each sTable In {"StyleOptions", "StyleText", "StyleSettings", "StyleSettings2"}
            s.AppendLine("CREATE TABLE " & sTable & " (StyleName NVARCHAR(50), GarmentType INT" & sProg & String.Format(sKey, sTable & "__key", "StyleName") & ");")
            s.AppendLine("INSERT INTO " & sTable & " VALUES " & sStyleRows & ";")
        Next
        s.AppendLine("CREATE TABLE FitDefaults (ID INT); INSERT INTO FitDefaults VALUES (0);")
        s.AppendLine("CREATE TABLE Defaults (ID INT); INSERT INTO Defaults VALUES (0);")
        Dim sPhotos As String = "CREATE TABLE StylePhotos (StyleName NVARCHAR(50), GarmentType INT, Photo1 BLOB" & sProg & String.Format(sKey, "StylePhotos__0000000000008A9E", "StyleName") & ");" &
                                "INSERT INTO StylePhotos VALUES ('Blouse', 14, x'0102'" & sVal & ");"
        If bV6 Then
            s.AppendLine(sPhotos)
            s.AppendLine("CREATE TABLE Clients (ID INT); CREATE TABLE Licenses (ID INT); CREATE TABLE Stripes (ID INT);")
        Else
            Sql(Path.Combine(sFolder, "Databases", "PM7Photos.sdf"), sPhotos)
        End If
        s.AppendLine(sExtraSql)
        Sql(Path.Combine(sFolder, "Databases", sAbbr & iVersion & "Charts.sdf"), s.ToString())
        Return sFolder
    End Function

    Friend Function Columns(ByVal sFile As String, ByVal sTable As String) As String()
        Return Sql(sFile, "SELECT name FROM pragma_table_info('" & sTable & "');").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Runs the body on its own STA thread, as the wizard's forms run, and closes the wizard's
    ''' default forms afterwards, so each test starts with new ones.
    ''' </summary>
    Friend Sub RunOnUiThread(ByVal body As Action)
        Dim oError As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    oError = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                Finally
                                    With Global.PMUpgradeWizard80.My.MyProject.Forms
                                        .frmBrowse = Nothing
                                        .frmHelp = Nothing
                                        .frmDialog = Nothing
                                        .frmUpgrade = Nothing
                                    End With
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The wizard's windows did not finish.")
        If oError IsNot Nothing Then oError.Throw()
    End Sub

End Module

''' <summary>
''' All the tests share the run's temp folder, which goes when the last of them is done.
''' </summary>
<CollectionDefinition("Wizard")>
Public Class WizardCollection
    Implements ICollectionFixture(Of TempFolderCleanup)
End Class

Public NotInheritable Class TempFolderCleanup
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
    End Sub
End Class
