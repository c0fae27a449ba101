Imports System.Reflection
Imports System.Threading

''' <summary>
''' The program's install folder for the tests (its databases made from the schemas, the folders it
''' reads and writes), made fresh for each test in a temp folder, and the start-up that
''' My.MyApplication runs; the UI thread the forms run on and the user answering message boxes.
''' </summary>
Friend Module TestInstall

    Friend ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "dorrivantests-" & Guid.NewGuid().ToString("N"))
    Friend ReadOnly SystemPath As String = Path.Combine(Root, "install")

    Friend ReadOnly Property ChartsDB As String
        Get
            Return Path.Combine(SystemPath, "Databases", "PMT8Charts.sdf")
        End Get
    End Property

    ''' <summary>
    ''' A fresh install folder and the start-up of My.MyApplication (program names, data sources,
    ''' culture, settings, document styles). The licence database holds no licence, so the program
    ''' is in evaluation mode.
    ''' </summary>
    Friend Sub Reset(Optional ByVal sChartsSetup As String = "")
        ' The program's modules as a fresh start has them: what an earlier test left there goes.
        For Each t In GetType(DorriVan.frmMain).Assembly.GetTypes().Where(Function(m) m.IsDefined(GetType(CompilerServices.StandardModuleAttribute), False))
            For Each f In t.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).Where(Function(x) Not x.IsLiteral AndAlso Not x.IsInitOnly)
                f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
            Next
            t.TypeInitializer?.Invoke(Nothing, Nothing)
        Next
        If Directory.Exists(SystemPath) Then Directory.Delete(SystemPath, True)
        For Each sFolder In {"Databases", "Contents\HTML", "Contents\Summary", "Contents\Images", "Charts\Photos", "BackUp", "Patterns", "Summaries"}
            Directory.CreateDirectory(Path.Combine(SystemPath, sFolder.Replace("\"c, Path.DirectorySeparatorChar)))
        Next
        Dim sSchemas As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Databases")
        Sql(ChartsDB, File.ReadAllText(Path.Combine(sSchemas, "PMT8Charts.sql")) & sChartsSetup)
        For Each sName In {"PM8Designer", "PM8Styles", "PM8Language"}
            Sql(Path.Combine(SystemPath, "Databases", sName & ".sdf"), File.ReadAllText(Path.Combine(sSchemas, sName & ".sql")))
        Next
        Sql(Path.Combine(SystemPath, "PMT8.ini"), File.ReadAllText(Path.Combine(sSchemas, "PMT8.ini.sql")))
        Using ico As Icon = SystemIcons.Application, fs As New FileStream(Path.Combine(SystemPath, "PMT864.ico"), FileMode.Create)
            ico.Save(fs)
        End Using

        gsSystemPath = SystemPath
        gsHelpHTML = gsSystemPath & "\Contents\HTML\PMHelp.htm"
        gsArticleHTML = gsSystemPath & "\Contents\HTML\article.htm"
        gsDefaultsRTF = gsSystemPath & "\Contents\Summary\defaults.docx"
        udtGlobal = New NewGlobalSetting
        udtText = New NewTextSetting
        udtPrint = New NewPrintSettings
        udtReminders = New NewReminders
        udtStyle.Gender = 1
        udtGlobal.LastUpdate = "October 01, 2026"
        udtGlobal.ProgramTitle = "Tailor Made v8"
        udtGlobal.Program = "PMT8"
        udtGlobal.ProgramExt = "PMT"
        udtGlobal.ProgramFlag = 3
        udtGlobal.ProgramShortName = "Tailor Made v8"
        udtGlobal.Assembly = "8.0.1.3"
        gbReleaseMode = True
        gbRetailMode = False
        intMsgReturn = 0
        GetDataSources()
        GetCurrentCulture()
        LoadSettings()
        SetWordCharacterStyles()
    End Sub

    ''' <summary>
    ''' Runs a test step on a thread of its own, as the program's UI thread; an exception there fails
    ''' the test.
    ''' </summary>
    Friend Sub RunOnUiThread(ByVal action As Action)
        Dim oError As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    action()
                                Catch ex As Exception
                                    oError = ex
                                Finally
                                    ' The step's windows go with its thread, their fonts freed here and
                                    ' not by the finalizer while a later step draws (libgdiplus is not
                                    ' safe for that).
                                    For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(w) Not w.InvokeRequired).ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        If oError IsNot Nothing Then Throw New Exception("UI thread: " & oError.Message, oError)
    End Sub

    ''' <summary>
    ''' Clicks a toolbar button as the user does.
    ''' </summary>
    Friend Sub Click(ByVal item As DevExpress.XtraBars.BarItem)
        item.GetType().GetMethod("PerformClick", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(item, Nothing)
    End Sub

    ''' <summary>
    ''' Raises a control's event handler as the user's click or selection does.
    ''' </summary>
    Friend Sub Raise(ByVal ctl As Control, ByVal sOnMethod As String, ByVal e As EventArgs)
        ctl.GetType().GetMethod(sOnMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    ''' <summary>
    ''' The program's default forms, which the modules use; Main is its main window.
    ''' </summary>
    Friend ReadOnly Property Forms As DorriVan.My.MyProject.MyForms
        Get
            Return Global.DorriVan.My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Main As DorriVan.frmMain
        Get
            Return Forms.frmMain
        End Get
    End Property

End Module

''' <summary>
''' The user at the message boxes: a timer on the UI thread reads each message box the program
''' opens and answers it, Ok, or Yes unless No is queued.
''' </summary>
Friend NotInheritable Class DialogAnswerer
    Implements IDisposable

    Friend ReadOnly Messages As New List(Of String)
    Friend ReadOnly Answers As New Queue(Of Boolean)
    Private WithEvents oTimer As New Windows.Forms.Timer With {.Interval = 50}

    Friend Sub New()
        oTimer.Start()
    End Sub

    Private Sub oTimer_Tick(sender As Object, e As EventArgs) Handles oTimer.Tick
        For Each dlg In Application.OpenForms.OfType(Of DorriVan.frmDialog)().Where(Function(f) f.Visible).ToList()
            Messages.Add(dlg.lblInfo.Text)
            If dlg.btn0.Visible Then
                dlg.btn0.PerformClick()
            ElseIf Answers.Count > 0 AndAlso Not Answers.Dequeue() Then
                dlg.btn2.PerformClick()
            Else
                dlg.btn1.PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTimer.Stop()
        oTimer.Dispose()
    End Sub

End Class
