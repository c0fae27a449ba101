''' <summary>
''' Answers the wizard's modal windows from a timer on the UI thread, as a user would: it reads a
''' message box's text and presses Ok or the queued Yes/No, types the queued folder into the browse
''' window and presses OK (Cancel when none is left), and closes the help window.
''' </summary>
Friend NotInheritable Class FormDriver
    Implements IDisposable

    Friend ReadOnly Messages As New List(Of String)
    Friend ReadOnly Answers As New Queue(Of Integer)
    Friend ReadOnly BrowsePaths As New Queue(Of String)
    Friend HelpShown As Boolean
    ''' <summary>Presses Done on the main window once nothing else waits for an answer.</summary>
    Friend PressDone As Boolean

    Private ReadOnly oBusy As New HashSet(Of Form)
    Private WithEvents oTimer As New Timer With {.Interval = 50}

    Friend Sub New()
        oTimer.Start()
    End Sub

    ''' <summary>Shows the wizard and picks the folder through Browse.</summary>
    Friend Sub OpenAndBrowse(ByVal sFolder As String)
        Wizard.Show()
        BrowsePaths.Enqueue(sFolder)
        Wizard.btnBrowse.PerformClick()
    End Sub

    Private Sub oTimer_Tick(sender As Object, e As EventArgs) Handles oTimer.Tick
        Dim oForms As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not oBusy.Contains(f)).ToList()
        ' The message box comes first: it sits over the window that opened it.
        Dim oForm As Form = If(oForms.OfType(Of PMUpgradeWizard80.frmDialog)().FirstOrDefault(),
                             oForms.FirstOrDefault(Function(f) TypeOf f Is PMUpgradeWizard80.frmBrowse OrElse TypeOf f Is PMUpgradeWizard80.frmHelp))
        If oForm Is Nothing Then
            Dim oMain = oForms.OfType(Of PMUpgradeWizard80.frmUpgrade)().FirstOrDefault()
            If PressDone AndAlso oMain IsNot Nothing Then
                PressDone = False
                Console.WriteLine("Done pressed")
                oMain.BeginInvoke(New Action(AddressOf oMain.btnDone.PerformClick))
            End If
            Return
        End If
        ' A button may open another modal window, which needs further ticks; a timer does not tick
        ' while its own Tick runs, so the answer is posted to the window's message loop, and the
        ' window being answered is left alone meanwhile.
        oBusy.Add(oForm)
        oForm.BeginInvoke(New Action(Sub()
                                         Try
                                             Answer(oForm)
                                         Finally
                                             oBusy.Remove(oForm)
                                         End Try
                                     End Sub))
    End Sub

    Private Sub Answer(ByVal oForm As Form)
        If TypeOf oForm Is PMUpgradeWizard80.frmDialog Then
            Dim dlg = DirectCast(oForm, PMUpgradeWizard80.frmDialog)
            Messages.Add(dlg.lblInfo.Text)
            If dlg.btn0.Visible Then
                dlg.btn0.PerformClick()
            ElseIf Answers.Count > 0 AndAlso Answers.Dequeue() = MsgNo Then
                dlg.btn2.PerformClick()
            Else
                dlg.btn1.PerformClick()
            End If
        ElseIf TypeOf oForm Is PMUpgradeWizard80.frmBrowse Then
            Dim brw = DirectCast(oForm, PMUpgradeWizard80.frmBrowse)
            If BrowsePaths.Count > 0 Then
                brw.txtPath.Text = BrowsePaths.Dequeue()
                brw.btnOK.PerformClick()
            Else
                brw.btnCancel.PerformClick()
            End If
        Else
            HelpShown = True
            DirectCast(oForm, PMUpgradeWizard80.frmHelp).btnCancel.PerformClick()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTimer.Dispose()
    End Sub

End Class
