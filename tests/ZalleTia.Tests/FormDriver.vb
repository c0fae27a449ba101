''' <summary>
''' Answers the program's modal windows from a timer on the UI thread, as a user would: a message
''' box is read and answered with Ok or the next queued answer (MsgYes, MsgNo, MsgCancel, Yes when
''' none is queued); any other window is handed to the step queued for its type, or closed.
''' </summary>
Friend NotInheritable Class FormDriver
    Implements IDisposable

    Friend ReadOnly Messages As New List(Of String)
    Friend ReadOnly Answers As New Queue(Of Integer)
    Friend ReadOnly Shown As New List(Of String)
    Private ReadOnly oSteps As New Dictionary(Of String, Queue(Of Action(Of Form)))
    Private ReadOnly oBusy As New HashSet(Of Form)
    Private WithEvents oTimer As New Timer With {.Interval = 50}

    Friend Sub New()
        oTimer.Start()
    End Sub

    ''' <summary>
    ''' Queues what the user does in the next window of type T.
    ''' </summary>
    Friend Sub OnForm(Of T As Form)(ByVal stepAction As Action(Of T))
        Dim sName As String = GetType(T).Name
        If Not oSteps.ContainsKey(sName) Then oSteps(sName) = New Queue(Of Action(Of Form))
        oSteps(sName).Enqueue(Sub(f) stepAction(DirectCast(f, T)))
    End Sub

    Private Sub oTimer_Tick(sender As Object, e As EventArgs) Handles oTimer.Tick
        ' Only a modal window waits for an answer; the main window is driven by the test itself.
        Dim oForms As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal AndAlso Not oBusy.Contains(f)).ToList()
        If oForms.Count = 0 Then Return
        ' The last one opened sits over the others.
        Dim oForm As Form = oForms.Last()
        oBusy.Add(oForm)
        ' Answered after the tick, from the window's own loop: a step may open another modal
        ' window, which the next ticks answer.
        oForm.BeginInvoke(New Action(Sub()
                                         Try
                                             Answer(oForm)
                                         Finally
                                             oBusy.Remove(oForm)
                                         End Try
                                     End Sub))
    End Sub

    Private Sub Answer(ByVal oForm As Form)
        Dim sName As String = oForm.GetType().Name
        Shown.Add(sName)
        If TypeOf oForm Is ZalleTia.frmDialog Then
            Dim dlg = DirectCast(oForm, ZalleTia.frmDialog)
            Messages.Add(dlg.lblInfo.Text)
            If dlg.btn0.Visible Then
                dlg.btn0.PerformClick()
            Else
                Select Case If(Answers.Count > 0, Answers.Dequeue(), MsgYes)
                    Case MsgNo : dlg.btn2.PerformClick()
                    Case MsgCancel : dlg.btn3.PerformClick()
                    Case Else : dlg.btn1.PerformClick()
                End Select
            End If
        ElseIf oSteps.ContainsKey(sName) AndAlso oSteps(sName).Count > 0 Then
            oSteps(sName).Dequeue()(oForm)
        Else
            oForm.Close()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTimer.Dispose()
    End Sub

End Class
