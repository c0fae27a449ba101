Imports System.IO
Imports System.Threading
Imports ZendaTia

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one STA thread with a message loop, where the editor's forms live. Dialogs
''' that a job opens are answered by a timer on that thread, so no hook is needed in the program.
''' </summary>
Friend NotInheritable Class Ui
    Private Shared ctlUi As Control
    Private Shared ReadOnly evReady As New ManualResetEvent(False)
    Private Shared WithEvents tmrAnswer As System.Windows.Forms.Timer
    Private Shared sAnswer As String
    Private Shared sWhenForm As String
    Private Shared aWhenShown As Action(Of Form)

    Private Shared bStarted As Boolean

    ''' <summary>
    ''' Starts the UI thread on first use (not in a Shared Sub New: the thread sets Shared fields of
    ''' this class, which would wait for the type initializer that waits for the thread).
    ''' </summary>
    Private Shared Sub EnsureStarted()
        If bStarted Then Exit Sub
        bStarted = True
        Dim errStart As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    ctlUi = New Control()
                                    Dim h As IntPtr = ctlUi.Handle
                                    tmrAnswer = New System.Windows.Forms.Timer With {.Interval = 100}
                                    tmrAnswer.Start()
                                Catch ex As Exception
                                    errStart = ex
                                Finally
                                    evReady.Set()
                                End Try
                                If errStart Is Nothing Then Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        evReady.WaitOne()
        If errStart IsNot Nothing Then Throw New Exception(errStart.ToString(), errStart)
    End Sub

    Friend Shared Sub Run(ByVal a As Action)
        EnsureStarted()
        Dim err As Exception = Nothing
        Dim ar As IAsyncResult = ctlUi.BeginInvoke(New MethodInvoker(Sub()
                                                                         Try
                                                                             a()
                                                                         Catch ex As Exception
                                                                             err = ex
                                                                         End Try
                                                                     End Sub))
        ' A window that no answer was queued for would otherwise hold the test host for good.
        If Not ar.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(120)) Then Throw New TimeoutException("A window is waiting for an answer: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Name)))
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>
    ''' The next message or reminder box that shows is answered with this button (btn0 OK, btn1 Yes,
    ''' btn2 No, btn3 Cancel), or closed with its X when the name is "X".
    ''' </summary>
    Friend Shared Sub AnswerNextDialog(ByVal sButton As String)
        sAnswer = sButton
    End Sub

    ''' <summary>
    ''' The next time a form of this name (or type name) is visible, a runs on it (for modal
    ''' windows such as frmOpen).
    ''' </summary>
    Friend Shared Sub WhenShown(ByVal sFormName As String, ByVal a As Action(Of Form))
        sWhenForm = sFormName
        aWhenShown = a
    End Sub

    Private Shared Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        If sWhenForm IsNot Nothing Then
            For Each f As Form In Application.OpenForms
                If f.Visible AndAlso (f.Name = sWhenForm OrElse f.GetType().Name = sWhenForm) Then
                    Dim a As Action(Of Form) = aWhenShown
                    sWhenForm = Nothing
                    ctlUi.BeginInvoke(a, f)   ' outside the tick, so a modal window the action opens gets answered too
                    Exit Sub
                End If
            Next
        End If
        If sAnswer Is Nothing Then Exit Sub
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso (f.Name = "frmDialog" OrElse f.Name = "frmReminder") Then
                Dim sButton As String = sAnswer
                sAnswer = Nothing
                If sButton = "X" Then
                    f.Close()
                Else
                    CType(f.Controls(sButton), IButtonControl).PerformClick()
                End If
                Exit For
            End If
        Next
    End Sub
End Class

''' <summary>
''' Starts the editor once, as its Sub Main does, on data built in a temp folder: the charts
''' database from 003's schema and the folders the program writes to. No licence file is made, so
''' the program runs in evaluation mode unless a test sets gbRetailMode itself.
''' </summary>
Friend Module TestApp
    Friend sDir As String
    Private bStarted As Boolean

    Friend Sub Start()
        If bStarted Then Exit Sub
        sDir = Path.Combine(Path.GetTempPath(), "ZendaTiaTests_" & Process.GetCurrentProcess().Id)
        For Each sSub As String In {"Databases", "Contents/Undo", "Contents/HTML", "Contents/Toolbars", "Contents/Reprints/PE", "Patterns/Symbols", "Examples", "Help"}
            Directory.CreateDirectory(Path.Combine(sDir, sSub))
        Next
        Sql(Path.Combine(sDir, "Databases", "Charts.sdf"), File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Databases", "PMT8Charts.sql")))
        Ui.Run(Sub()
                   gsSystemPath = sDir
                   gsUndoPath = sDir & "\Contents\Undo\"
                   gsHelpHTML = sDir & "\Contents\HTML\PMHelp.htm"
                   gsPrintHelpHTML = sDir & "\Contents\HTML\PMPrintHelp.htm"
                   gsArticleHTML = sDir & "\Contents\HTML\article.htm"
                   gsReprintsPath = sDir & "\Contents\Reprints\PE\"
                   udtGlobal.ProgramTitle = "Pattern Editor"
                   License.GetDataSources()
                   GetCurrentCulture()
                   Settings.LoadSettings()
                   License.StartProgram()
               End Sub)
        bStarted = True
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                            Try
                                                                Directory.Delete(sDir, True)
                                                            Catch ex As Exception
                                                            End Try
                                                        End Sub
    End Sub

    ''' <summary>
    ''' An empty drawing, no tool, no docker, evaluation mode, print marks on: the state each job
    ''' test begins in, whichever test class ran first (the charts database has marks off).
    ''' </summary>
    Friend Sub Reset()
        Start()
        Ui.Run(Sub()
                   Ui.AnswerNextDialog(Nothing)
                   Ui.WhenShown(Nothing, Nothing)
                   If F.frmDocker.Created Then F.frmDocker.Dispose()
                   If F.frmDockerOB.Created Then F.frmDockerOB.Dispose()
                   If F.frmDockerMS.Created Then F.frmDockerMS.Dispose()
                   gbRetailMode = False
                   udtPrint.PrintMarks = True
                   gbShowDocker = False
                   glCurrUserTool = 0
                   glClickCount = 0
                   gActiveCAD.AbortTool()
                   gActiveCAD.ClearDrawing()
                   gbDrawingHasChanged = False
               End Sub)
    End Sub

    ''' <summary>
    ''' Handles of the live entities of one kind (1 line, 2 point, 7 text, 8 arc, 14 symbol), or of
    ''' every kind when iKind is 0.
    ''' </summary>
    Friend Function Entities(ByVal iKind As Integer) As List(Of Integer)
        Dim lst As New List(Of Integer)
        Dim h As Integer = -1
        Dim bMore As Boolean = gActiveCAD.First(h)
        Do While bMore
            If gActiveCAD.IsValid(h) AndAlso (iKind = 0 OrElse gActiveCAD.GetKind(h) = iKind) Then lst.Add(h)
            bMore = gActiveCAD.Next(h)
        Loop
        Return lst
    End Function

    Friend Function LineLength(ByVal h As Integer) As Double
        Dim x0, y0, x1, y1 As Double
        gActiveCAD.GetPoint(h, 0, x0, y0)
        gActiveCAD.GetPoint(h, 1, x1, y1)
        Return Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2)
    End Function

    ''' <summary>
    ''' The program's default form instances; they belong to the UI thread, so read this inside Ui.Run.
    ''' </summary>
    Friend ReadOnly Property F As Global.ZendaTia.My.MyProject.MyForms
        Get
            Return Global.ZendaTia.My.Forms
        End Get
    End Property

    ''' <summary>
    ''' Raises a control's Click as a mouse click does (CheckEdit has no PerformClick).
    ''' </summary>
    Friend Sub Click(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub
End Module
