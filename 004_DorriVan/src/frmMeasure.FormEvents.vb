' Wires the measurement form's user events to chart loading, field help, input checking and
' save-state tracking. Load sets bIsLoading while it builds control arrays, fills the chart list
' and loads the form, and most handlers below do nothing while that flag is set, so text and check
' changes made during loading are not treated as user edits. Each measurement text box carries its
' index in Tag, which selects both the help page, through giMeasIndex, and the entry in
' txtMeasure. Double-clicking a chart name splits it into global first and last names before the
' chart and its optional part are opened, and the chart is then marked saved.
Option Strict On
Imports DevExpress.XtraTab
Imports System.Text
Imports System.IO

Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmMeasure_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Set before any control is filled so the change handlers skip their work; it is
            ' cleared again in Finally, so a failed load does not leave the handlers disabled.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Remembers the previously active form before recording this one as the current form
            ' and help context.
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = Name
            gsHelpFlag = Name

            Call LoadMeasurementChartControlArrays()

            Call modMeasuresDB.LoadChartListBox()
            Call LoadMeasuresForm(bChartSaved)
            If udtGlobal.MeasLabelDefaults Then
                Call SetDefaultMeasurementLabels()
            End If
            bIsLoading = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' Both this form and the main form get their cursor reset whether loading succeeded or
            ' raised an error.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            frmMain.Cursor = System.Windows.Forms.Cursors.Default
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmMeasure_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        gbHideForm = False
    End Sub

    Private Sub tabMeas_SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs) Handles tabMeas.SelectedPageChanged
        Dim sFile As String

        Try
            ' Pages are matched by position: the first page enables every button, the second
            ' changes nothing, and the third disables New, Open, Print and Delete while leaving
            ' Save and Done as they were.
            If e.Page Is tabMeas.TabPages.Item(0) Then
                btnNew.Enabled = True
                btnOpen.Enabled = True
                btnSave.Enabled = True
                btnPrint.Enabled = True
                btnDelete.Enabled = True
                btnDone.Enabled = True

            ElseIf e.Page Is tabMeas.TabPages.Item(1) Then
            ElseIf e.Page Is tabMeas.TabPages.Item(2) Then
                btnNew.Enabled = False
                btnOpen.Enabled = False
                btnPrint.Enabled = False
                btnDelete.Enabled = False
            ElseIf e.Page Is tabMeas.TabPages.Item(3) Then
                ' Selecting the fourth page passes the summary document path under the system
                ' folder to PrintMeasurementsRTF each time.
                sFile = gsSystemPath & "\Contents\Summary\" & "Chart.docx"
                PrintMeasurementsRTF(sFile, False, True)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub rtfNotes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtfNotes.GotFocus
        ' Each focus flips gbShowNotes, so the notes dialog opens on every other focus; ShowDialog
        ' is modal, so the handler waits until the dialog closes.
        gbShowNotes = Not gbShowNotes
        If gbShowNotes Then
            Call frmNotes.ShowDialog()
        End If
    End Sub

    Private Sub TextBoxesGotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtBWidth.Enter, txtBicep.Enter, txtCb.Enter,
                                 txtChest.Enter, txtCrotchLength.Enter, txtHeight.Enter, txtHip.Enter, txtNeck.Enter, txtWaist.Enter, txtWeight.Enter
        Dim iIndex As Integer

        ' Help is skipped while loading or while gbOpenChart is set.
        If (bIsLoading = False And gbOpenChart = False) Then
            ' Tag holds the field's index; for example, a Tag of 3 sets giMeasIndex to 3 before
            ' the help HTML is generated for that field.
            iIndex = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)
            giMeasIndex = iIndex
            Call GenerateMeasuresHelpHTML()
            ' If generation left no file, the browser is blanked rather than keeping the previous
            ' field's help.
            If File.Exists(gsMeasHelpHTML) Then
                Call webMeasuresHelp.Navigate(gsMeasHelpHTML)
            Else
                Call webMeasuresHelp.Navigate("about:blank")
            End If

        End If
    End Sub

    Private Sub TextBoxesLeave(ByVal sender As Object, ByVal e As EventArgs) Handles txtBWidth.Leave, txtBicep.Leave, txtCb.Leave,
                                 txtChest.Leave, txtCrotchLength.Leave, txtHeight.Leave, txtHip.Leave, txtNeck.Leave, txtWaist.Leave, txtWeight.Leave
        Dim iIndex As Integer, bEmpty As Boolean = False

        Try
            If Not bIsLoading Then
                iIndex = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)
                ' Empty fields are not validated, so a user can tab through blank boxes without
                ' CheckMeasurementInput running.
                If txtMeasure(iIndex) IsNot Nothing And txtMeasure(iIndex).Text = String.Empty Then
                    bEmpty = True
                End If
                If Not bEmpty Then
                    Call CheckMeasurementInput()
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub TextBoxesChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBWidth.TextChanged, txtBicep.TextChanged, txtCb.TextChanged,
                                 txtChest.TextChanged, txtCrotchLength.TextChanged, txtHeight.TextChanged, txtHip.TextChanged, txtNeck.TextChanged, txtWaist.TextChanged, txtWeight.TextChanged
        ' Only in retail mode does a user edit mark the chart unsaved.
        If Not bIsLoading And gbRetailMode Then
            bChartSaved = False
        End If
    End Sub

    Private Sub chkChartActive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkChartActive.CheckedChanged
        If Not bIsLoading Then
            udtMeas.ChartActive = chkChartActive.Checked
        End If
    End Sub

    Private Sub chkShowAllCharts_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowAllCharts.CheckedChanged
        If Not bIsLoading Then
            udtGlobal.ShowAllCharts = chkShowAllCharts.Checked
            ' Reloads the list so the new show-all setting takes effect at once.
            Call LoadChartListBox()
        End If
    End Sub

    Private Sub lstCharts_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstCharts.DoubleClick
        Dim bOK As Boolean

        Try
            ' *** check to verify item selected
            If lstCharts.SelectedItems.Count = 1 Then
                ' The list item text is the customer name; GetFirstLastName fills gsFirstName and
                ' gsLastName, and nothing is opened if it returns False.
                sCustomerName = lstCharts.SelectedItem.ToString()
                bOK = GetFirstLastName(sCustomerName, gsFirstName, gsLastName)
                If bOK Then
                    ' *** open selected measurement chart
                    Call OpenMeasurementChart()
                    Call OpenOptionalMeasurementChart()
                    If udtGlobal.MeasLabelDefaults Then
                        Call SetDefaultMeasurementLabels()
                    End If
                    ' A chart that has just been opened matches its stored data, so it starts out
                    ' marked saved.
                    bChartSaved = True
                End If

            ElseIf lstCharts.SelectedItems.Count = 0 Then
                ' *** no item selected from listbox
                sMsg = "Please select a measurement chart from the list box."
                CustomBox(sMsg, MsgBoxOk)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtFirstName.Leave
        Dim sInput As String = txtFirstName.Text
        Dim sb As New StringBuilder
        For Each tc As Char In sInput
            ' Keeps only letters, digits, underscore and space; for example, "Ann-Marie!" becomes
            ' "AnnMarie".
            If Char.IsLetterOrDigit(tc) Or tc = "_" OrElse tc = Chr(32) Then
                sb.Append(tc)
            End If
        Next
        txtFirstName.Text = sb.ToString()
    End Sub

End Class
