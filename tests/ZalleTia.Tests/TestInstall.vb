Imports System.Threading

''' <summary>
''' The program's install folder for the tests (licence and charts databases, the folders the program
''' reads and writes), made fresh for each test in one temp folder per run, and the start-up the
''' program's start runs.
''' </summary>
Friend Module TestInstall

    Friend ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "zalletests-" & Guid.NewGuid().ToString("N"))

    Friend ReadOnly SystemPath As String = Path.Combine(Root, "install")

    ''' <summary>
    ''' Makes the install folder and runs the start-up routines as My.MyApplication does (paths
    ''' beside the exe, GetDataSources, LoadSettings, the control arrays). The licence database has
    ''' no row, so the program is in evaluation mode until a test sets the licensed state itself.
    ''' </summary>
    Friend Sub Reset()
        If Directory.Exists(SystemPath) Then Directory.Delete(SystemPath, True)
        For Each sFolder In {"Databases", "Layouts\Images", "Layouts\BackUp", "Contents\Undo", "Contents\HTML", "Contents\Reprints\YC", "Examples", "Patterns"}
            Directory.CreateDirectory(Path.Combine(SystemPath, sFolder.Replace("\"c, Path.DirectorySeparatorChar)))
        Next
        Dim sSchemas As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Databases")
        ' The edition is found by PMT8.ini and the licence opened as pmt8.ini (License.GetCodes): one
        ' file on Windows, two names here.
        Sql(Path.Combine(SystemPath, "PMT8.ini"), File.ReadAllText(Path.Combine(sSchemas, "PMT8.ini.sql")))
        File.Copy(Path.Combine(SystemPath, "PMT8.ini"), Path.Combine(SystemPath, "pmt8.ini"))
        Sql(ChartsDB, File.ReadAllText(Path.Combine(sSchemas, "PMT8Charts.sql")))

        gsSystemPath = SystemPath
        gsUndoPath = gsSystemPath & "\Contents\Undo\"
        gsBackUpPath = gsSystemPath & "\Layouts\BackUp\"
        gsHelpHTML = gsSystemPath & "\Contents\HTML\PMHelp.htm"
        gsPrintHelpHTML = gsSystemPath & "\Contents\HTML\PMPrintHelp.htm"
        udtGlobal = New NewGlobalSetting
        udtLayout = New NewLayoutSettings
        udtPrint = New NewPrintSettings
        gsDrawingName = Nothing
        gbRetailMode = False
        gbLayoutSet = False
        gbShowStripePlaid = False
        gbDrawingHasChanged = False
        gbProgramClosing = False
        giUndoLevel = 0
        glCurrUserTool = 0
        intMsgReturn = 0
        Array.Clear(gsRecentFiles, 0, gsRecentFiles.Length)
        GetDataSources()
        GetCurrentCulture()
        LoadSettings()
    End Sub

    Friend ReadOnly Property ChartsDB As String
        Get
            Return Path.Combine(SystemPath, "Databases", "PMT8Charts.sdf")
        End Get
    End Property

    ''' <summary>
    ''' The main window: the default instance of frmYardage, which the modules also use.
    ''' </summary>
    Friend ReadOnly Property Main As ZalleTia.frmYardage
        Get
            Return Global.ZalleTia.My.MyProject.Forms.frmYardage
        End Get
    End Property

    ''' <summary>
    ''' A drawing of pattern pieces for the tests: each piece a closed outline of lines grouped into a
    ''' symbol on layer 0, w x h with its top left corner at (x, y).
    ''' </summary>
    Friend Sub AddPiece(ByVal cad As CADEngine.NET.CADControl, ByVal x As Double, ByVal y As Double, ByVal w As Double, ByVal h As Double)
        cad.DeSelectAll()
        cad.SetLayer(-1, 0)
        Dim pts = {(x, y), (x + w, y), (x + w, y - h), (x, y - h), (x, y)}
        For i As Integer = 0 To 3
            Dim hLine As Integer
            cad.AddLine(pts(i).Item1, pts(i).Item2, pts(i + 1).Item1, pts(i + 1).Item2)
            cad.Last(hLine)
            cad.SetSelected(hLine, True)
        Next
        cad.SymbolCreateAutoRefPoint(cad.GetNewUniqueSymbolName())
        cad.DeSelectAll()
    End Sub

    ''' <summary>
    ''' The entities of the drawing with their kind and layer, in drawing order.
    ''' </summary>
    Friend Function Entities(ByVal cad As CADEngine.NET.CADControl) As List(Of (Handle As Integer, Kind As Integer, Layer As Integer))
        Dim lst As New List(Of (Handle As Integer, Kind As Integer, Layer As Integer))
        Dim h As Integer
        Dim bMore As Boolean = cad.First(h)
        Do While bMore
            If cad.IsValid(h) Then lst.Add((h, CInt(cad.GetKind(h)), CInt(cad.GetLayer(h))))
            bMore = cad.Next(h)
        Loop
        Return lst
    End Function

    ''' <summary>
    ''' Layout setup as the user does it: Set Up, the fabric width and goal length typed in, Apply.
    ''' </summary>
    Friend Sub SetUpLayout(ByVal drv As FormDriver, ByVal iWidth As Integer, ByVal iGoal As Integer, Optional ByVal bFolded As Boolean = False)
        drv.OnForm(Of ZalleTia.frmSetup)(Sub(f)
                                             f.txtFabricWidth.Text = iWidth.ToString()
                                             f.txtGoalLength.Text = iGoal.ToString()
                                             f.optFolded.Checked = bFolded
                                             f.btnApply.PerformClick()
                                         End Sub)
        Main.btnSetup.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the body on its own STA thread, as the program's forms run, and drops the program's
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
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(TimeSpan.FromSeconds(120)) Then Throw New TimeoutException("The program's windows did not finish.")
        If oError IsNot Nothing Then oError.Throw()
    End Sub

End Module
