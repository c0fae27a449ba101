' Handles the actions of the frmMeasure screen. These cover preparing the screen; creating,
' opening, saving, deleting, printing, reporting, emailing and leaving a chart; attaching,
' clearing and exporting up to three photos; and converting between inches and centimetres. The
' routines share module fields for message text, the last dialog answer and the selected list
' entry. A Boolean owned by the caller carries whether the chart is saved: Open and Save set it by
' reference, while New and Done only read it. Open, Save and Delete write the chart's identity
' into the global first and last names, and Report, Send and the photo routines later build file
' names from them. Saving runs reminders, may derive bust measurements from the basic ones, stores
' a regular and an optional record, then writes a .docx and a .pdf under Charts.
Option Explicit On
Imports DevExpress.XtraEditors
Imports System.Drawing.Imaging

Module modMeasuresForm
    ''' <summary>
    ''' Scratch fields shared by the routines below: the text passed to CustomBox, the answer it
    ''' returns, and the list entry read in Open or Delete. Each routine assigns them before reading
    ''' them, so no value is carried from one call to the next.
    ''' </summary>
    Dim sMsg As String
    Dim iResponse As Integer
    Dim sCustomerName As String

    ''' <summary>
    ''' Runs each time the screen is prepared. It resets the date and the loaded flag, reselects and
    ''' reopens the chart last saved, copies the decimal-comma setting into every numeric box, and
    ''' loads the help page. bChartSaved is ByRef so that reopening the last chart marks it as saved
    ''' for the caller.
    ''' </summary>
    Friend Sub LoadMeasuresForm(ByRef bChartSaved As Boolean)
        ' Becomes True only when a list entry matches the last chart. If none matches, no chart is
        ' opened and bChartSaved is left as the caller passed it.
        Dim SelectLast As Boolean
        Try
            Dim iClient As Integer, iName As String
            Dim iStart As Integer

            'set chart active
            frmMeasure.chkShowAllCharts.Checked = udtGlobal.ShowAllCharts
            frmMeasure.chkChartActive.Checked = True
            udtMeas.ChartActive = True

            'set measurement date
            frmMeasure.DTPicker1.Value = Today

            ' Cleared on every load. In this module only Save, in both its retail and evaluation
            ' branches, sets it back to True, and New, Done and Send test it before acting.
            gbChartLoadedFlag = False
            frmMeasure.btnNotes.Enabled = False

            'get last measurement chart
            If gsChartLastName <> String.Empty Then
                ' Entries are compared as last name, one space, first name. With gsChartLastName
                ' "Smith" and gsChartFirstName "Ann", the entry must read exactly "Smith Ann". The
                ' loop does not stop at a match, so if two entries are identical the later one
                ' ends up selected.
                For iClient = 0 To frmMeasure.lstCharts.Items.Count - 1
                    iName = frmMeasure.lstCharts.Items(iClient).ToString

                    If iName = (gsChartLastName & " " & gsChartFirstName) Then
                        SelectLast = True
                        frmMeasure.lstCharts.SelectedIndex = iClient
                    End If
                Next iClient

                ' The name boxes and gsFirstName and gsLastName are filled before the two open
                ' calls. This is the same order Open and Delete follow after GetFirstLastName has
                ' split the selected entry.
                If SelectLast Then
                    frmMeasure.txtFirstName.Text = gsChartFirstName
                    frmMeasure.txtLastName.Text = gsChartLastName
                    gsFirstName = gsChartFirstName
                    gsLastName = gsChartLastName
                    OpenMeasurementChart()
                    OpenOptionalMeasurementChart()
                    bChartSaved = True
                    frmMeasure.btnDone.Enabled = True
                    frmMain.sbChartName.Caption = ("Chart: " & gsFirstName & " " & gsLastName)
                    frmMain.sbChartName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                End If
            End If

            'set period to comma fields for translations
            For iStart = 1 To 12
                ' Only slots 1 to 12 of txtMeasure are visited here, and empty slots are skipped.
                ' The named boxes below receive the same gbCommaSep value one by one.
                If Not IsNothing(txtMeasure(iStart)) Then
                    txtMeasure(iStart).ReplacePeriod = gbCommaSep
                End If
            Next iStart

            'replace periods with commas
            frmMeasure.txtShortLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtKneeLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtFloorLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtInseamLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtKneeDepth.ReplacePeriod = gbCommaSep
            frmMeasure.txtSideseamFloor.ReplacePeriod = gbCommaSep
            frmMeasure.txtDartPtVert.ReplacePeriod = gbCommaSep
            frmMeasure.txtDartHorz.ReplacePeriod = gbCommaSep
            frmMeasure.txtUnderBust.ReplacePeriod = gbCommaSep
            frmMeasure.txtHighHipCir.ReplacePeriod = gbCommaSep
            frmMeasure.txtElbowLength.ReplacePeriod = gbCommaSep
            frmMeasure.txtWristLength.ReplacePeriod = gbCommaSep

            frmMeasure.txtMeas1.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas2.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas3.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas4.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas5.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas6.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas7.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas8.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas9.ReplacePeriod = gbCommaSep
            frmMeasure.txtMeas10.ReplacePeriod = gbCommaSep

            'set the measurements help page
            giMeasIndex = 1
            GenerateMeasuresHelpHTML()
            If IO.File.Exists(gsMeasHelpHTML) Then
                frmMeasure.webMeasuresHelp.Navigate(gsMeasHelpHTML)
            Else
                frmMeasure.webMeasuresHelp.Navigate("about:blank")
            End If

            ' In release mode the routine stops here, so the conversion, units, database and Save1
            ' to Save3 buttons keep their designer visibility. Only other builds make them
            ' visible.
            If gbReleaseMode Then
                Exit Sub
            End If

            'hide-show measurement conversions
            frmMeasure.btnInCM.Visible = True
            frmMeasure.btnCmIn.Visible = True
            frmMeasure.btnUnits.Visible = True

            frmMeasure.btnDB.Visible = True
            frmMeasure.btnSave1.Visible = True
            frmMeasure.btnSave2.Visible = True
            frmMeasure.btnSave3.Visible = True

        Catch excp As Exception
            ' The running method's name is read by reflection so that GeneralError can report
            ' where the exception arose. Most routines in this module end with the same handler.
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when a chart is loaded. For an unsaved chart the user is asked whether to save.
    ''' Yes leaves the screen untouched so the user can save first, and No clears the chart and the
    ''' summary. A saved chart is cleared with no prompt. bChartSaved is ByVal, so the caller's flag
    ''' is not changed here.
    ''' </summary>
    Friend Sub MeasureNewBtn(bChartSaved As Boolean)
        Try
            If gbChartLoadedFlag And bChartSaved = False Then
                sMsg = "The current measurement chart has not been saved.  Save the measurement chart?"
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                If iResponse = MsgNo Then
                    ClearChart()
                    ' Deleting the document's whole range empties the rich-edit summary, so the
                    ' previous chart's printout does not remain beside the cleared fields.
                    rtfSummary.Document.Delete(rtfSummary.Document.Range)
                End If
            ElseIf gbChartLoadedFlag And bChartSaved = True Then
                ClearChart()
                rtfSummary.Document.Delete(rtfSummary.Document.Range)
            End If
        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the chart selected in lstCharts. Exactly one selection is required, and zero or
    ''' several selections each get their own prompt. GetFirstLastName splits the entry into
    ''' gsFirstName and gsLastName. Only when it returns True are the charts opened and bChartSaved
    ''' set, so a failed split leaves the caller's flag as it was.
    ''' </summary>
    Friend Sub MeasureOpenBtn(ByRef bChartSaved As Boolean)
        Try
            If frmMeasure.lstCharts.SelectedItems.Count = 1 Then
                sCustomerName = frmMeasure.lstCharts.SelectedItem.ToString

                If GetFirstLastName(sCustomerName, gsFirstName, gsLastName) = True Then
                    OpenMeasurementChart()
                    OpenOptionalMeasurementChart()
                    If udtGlobal.MeasLabelDefaults Then
                        SetDefaultMeasurementLabels()
                    End If
                    bChartSaved = True

                    ' When gsPrevFormLoadedFlag names a form other than this one,
                    ' UnloadPrevFormLoaded is called and the flag is emptied. Save does the same
                    ' after storing a chart.
                    If gsPrevFormLoadedFlag <> "frmMeasure" Then
                        UnloadPrevFormLoaded()
                        gsPrevFormLoadedFlag = String.Empty
                    End If
                End If
            ElseIf frmMeasure.lstCharts.SelectedItems.Count > 1 Then
                sMsg = "Please select only one measurement chart from the list box."
                CustomBox(sMsg, MsgBoxOk)
            ElseIf frmMeasure.lstCharts.SelectedItems.Count = 0 Then
                sMsg = "Please select a measurement chart from the list box."
                CustomBox(sMsg, MsgBoxOk)
            End If
        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' In evaluation mode nothing is written: the sample chart is loaded under the names "Sample"
    ''' and "Measurements", and both flags are set. Otherwise the steps run in this order: both
    ''' names are required, copied into the name and last-chart globals, and checked against the
    ''' sample guard. Then reminders are shown, bust values may be derived, the data is validated,
    ''' both records are written, and the documents are exported. Every early exit leaves
    ''' bChartSaved unchanged.
    ''' </summary>
    Friend Sub MeasureSaveBtn(ByRef bChartSaved As Boolean)
        Dim sPath As String

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  Saving measurement charts has been disabled."
            CustomBox(sMsg, 1)

            gsLastName = "Measurements"
            gsFirstName = "Sample"
            LoadMeasurementChart()

            bChartSaved = True
            gbChartLoadedFlag = True

            Exit Sub
        End If

        Try
            frmMeasure.DTPicker1.Value = Today
            frmMeasure.DTPicker1.Focus()

            ' The empty-name checks test the raw box text, while the stored names are trimmed. A
            ' name made only of spaces therefore passes here and is stored as an empty string.
            If frmMeasure.txtLastName.Text = String.Empty Then
                sMsg = "Please enter last name."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            If frmMeasure.txtFirstName.Text = String.Empty Then
                sMsg = "Please enter first name."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            gsLastName = Trim(frmMeasure.txtLastName.Text)
            gsFirstName = Trim(frmMeasure.txtFirstName.Text)
            ' These two globals are what LoadMeasuresForm matches against the list to reselect
            ' this chart the next time the screen is prepared.
            gsChartLastName = gsLastName
            gsChartFirstName = gsFirstName

            udtMeas.DateEntered = Today

            'warning before saving changes to sample measurement chart
            If InstrCount(gsFirstName, "Sample") > 0 And gbReleaseMode Then
                sMsg = "The Sample Measurements chart cannot be changed."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            'remind to add notes measurement chart
            If udtReminders.AddNotes = True Then
                udtReminders.Reminder = 6
                iResponse = Reminders(1)
            End If

            'remind to take measurements
            If udtReminders.TakeMeas = True Then
                udtReminders.Reminder = 10
                iResponse = Reminders(1)
            End If
            ' Each of the five custom reminders fires only when its show setting equals 2 and its
            ' on switch is True.
            If udtReminders.RemShow1 = 2 And udtReminders.RemOn1 Then
                udtReminders.Reminder = 12
                iResponse = Reminders(1)
            End If
            If udtReminders.RemShow2 = 2 And udtReminders.RemOn2 Then
                udtReminders.Reminder = 13
                iResponse = Reminders(1)
            End If
            If udtReminders.RemShow3 = 2 And udtReminders.RemOn3 Then
                udtReminders.Reminder = 14
                iResponse = Reminders(1)
            End If
            If udtReminders.RemShow4 = 2 And udtReminders.RemOn4 Then
                udtReminders.Reminder = 15
                iResponse = Reminders(1)
            End If
            If udtReminders.RemShow5 = 2 And udtReminders.RemOn5 Then
                udtReminders.Reminder = 16
                iResponse = Reminders(1)
            End If

            ' Derivation happens only when ProgramFlag is 4. CreateMeasurements runs whenever
            ' CheckForCalcMeasures returns False, that is when any of the seven Calc switches is
            ' off, whatever the data's validity. When all switches are on and the data is invalid,
            ' the user is asked to uncheck boxes. The save below then applies its own validity
            ' check.
            If udtGlobal.ProgramFlag = 4 Then
                If CheckForValidData() Then
                    If Not CheckForCalcMeasures() Then
                        CreateMeasurements()
                    End If

                Else
                    If Not CheckForCalcMeasures() Then
                        CreateMeasurements()
                    Else
                        sMsg = "Uncheck the box next to the optional custom measurements that you want the program to calculate."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                    End If
                End If
            End If

            ' Only valid data reaches the records. Otherwise the user is told that every box needs
            ' a value, and the routine ends with both flags unchanged.
            If CheckForValidData() Then
                'save regular measurements
                GetMeasures()

                'save optional measurements
                GetOptionalMeasures()

                ' An existing record is updated in place. A new one is stamped with today's date
                ' and the current unit setting. Its photos are checked under last name,
                ' underscore, first name (for example "Smith_Ann"), and settings and config are
                ' written only on this first save.
                If CheckForMeasurementRecord() Then
                    UpdateMeasurementChart()
                Else
                    udtMeas.DateEntered = Today
                    udtMeas.Units = udtGlobal.iUnits

                    If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then
                        CheckForMeasurementPhotos(gsLastName & "_" & gsFirstName)
                    End If

                    SaveMeasurementChart()

                    UpdateSettings()
                    UpdateConfigSettings()
                End If

                ' The optional record is checked and handled separately, so one record can be
                ' inserted while the other is updated.
                If CheckForOptionalMeasurementRecord() Then
                    UpdateOptionalMeasurementChart()
                Else
                    SaveOptionalMeasurementChart()
                End If

                If gsPrevFormLoadedFlag <> "frmMeasure" Then
                    UnloadPrevFormLoaded()
                    gsPrevFormLoadedFlag = String.Empty
                End If
            Else
                sMsg = "A measurement must be entered in every text box."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            ' Both flags are set only after the records are written. The exports come afterwards,
            ' so an error in printing or PDF export goes to GeneralError with the chart already
            ' marked saved.
            bChartSaved = True
            gbChartLoadedFlag = True

            'file path for the file name
            sPath = gsSystemPath & "\Charts\" & gsFirstName & "_" & gsLastName & "_Chart"

            'print the measurement chart
            PrintMeasurementsRTF(sPath & ".docx", False, True)

            'save the measurement chart as PDF
            rtfSummary.ExportToPdf(sPath & ".pdf")

            sMsg = "Measurement chart has been saved."
            TimedDialog(sMsg, 2000)
        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' Blocked in evaluation mode before any other check. Exactly one entry must be selected. An
    ''' entry containing "Sample" is refused in every build, unlike Save, which guards the sample
    ''' only in release mode. After a Yes, both records are deleted, both views are cleared, default
    ''' labels are reapplied when enabled, and the summary is emptied. If GetFirstLastName fails,
    ''' nothing is deleted.
    ''' </summary>
    Friend Sub MeasureDeleteBtn()

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  Deleting measurement charts has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        Try
            If frmMeasure.lstCharts.SelectedItems.Count <> 1 Then
                sMsg = "Please select one chart to delete."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            sCustomerName = frmMeasure.lstCharts.SelectedItem.ToString

            If InstrCount(sCustomerName, "Sample") > 0 Then
                sMsg = "The sample measurement chart cannot be deleted."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            sMsg = "Delete selected chart?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)

            If iResponse = MsgYes Then
                ' Deletion does not touch gbChartLoadedFlag, so it keeps whatever value it had
                ' before the delete.
                If GetFirstLastName(sCustomerName, gsFirstName, gsLastName) = True Then
                    DeleteMeasurementRecord()
                    DeleteOptionalMeasurementRecord()
                    ClearChart()
                    ClearOptionalChart()
                    If udtGlobal.MeasLabelDefaults Then
                        SetDefaultMeasurementLabels()
                    End If
                    rtfSummary.Document.Delete(rtfSummary.Document.Range)
                End If
            End If

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' A blank chart is printed only when both name boxes are empty. If just one is empty, the
    ''' current chart is printed instead. The output goes to Contents\Summary, and printing starts
    ''' only if PrintMeasurementsRTF has left the file on disk. The second argument is True only for
    ''' the blank chart, and the third is True here and in Save but False in Report.
    ''' </summary>
    Friend Sub MeasurePrintBtn()
        Dim sfile As String

        Try
            If gbRetailMode = False Then
                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If frmMeasure.txtFirstName.Text = String.Empty And
                frmMeasure.txtLastName.Text = String.Empty Then
                'print a new blank chart
                sfile = gsSystemPath & "\Contents\Summary\Blank_Chart.docx"
                PrintMeasurementsRTF(sfile, True, True)

                If IO.File.Exists(sfile) Then
                    PrintRTFDocument(True, ctrlPrintLink)
                End If
            Else
                'print the current chart
                sfile = gsSystemPath & "\Contents\Summary\Chart.docx"

                PrintMeasurementsRTF(sfile, False, True)

                If IO.File.Exists(sfile) Then
                    PrintRTFDocument(True, ctrlPrintLink)
                End If
            End If
        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the same blank-or-current choice as Print, with no evaluation-mode check. A blank
    ''' chart needs a Yes first and is written under Contents\HTML. The current chart uses the
    ''' Charts\First_Last_Chart path from Save. gsReportName receives the same path without its
    ''' extension. Afterwards the screen switches to frmReport.
    ''' </summary>
    Friend Sub MeasureReportBtn()
        Try
            Dim sfile As String

            If frmMeasure.txtFirstName.Text = String.Empty And
                frmMeasure.txtLastName.Text = String.Empty Then

                sMsg = "Edit blank measurement chart?"
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                If iResponse = MsgNo Then
                    Exit Sub
                End If

                'print an empty blank chart
                sfile = gsSystemPath & "\Contents\HTML\Blank_Chart.docx"
                gsReportName = gsSystemPath & "\Contents\HTML\Blank_Chart"

                PrintMeasurementsRTF(sfile, True, False)

            Else
                'print the current chart
                sfile = gsSystemPath & "\Charts\" & gsFirstName & "_" & gsLastName & "_Chart.docx"
                gsReportName = gsSystemPath & "\Charts\" & gsFirstName & "_" & gsLastName & "_Chart"

                PrintMeasurementsRTF(sfile, False, False)
            End If

            ' The footer joins gsFirstName with gsChartLastName, the same pair Send passes to its
            ' pagination footer.
            gsFooter = gsFirstName & " " & gsChartLastName
            ' The current form is recorded as the previous one before it is unloaded, and only
            ' then is the report form shown; leaving the measure screen works out the chart's
            ' measures as Done does.
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadForms()

            gsFormFlag = "frmReport"
            ShowForm()

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' The PDF path is built before the Try block from the current name globals, so it names the
    ''' file Save wrote for those names. The user must have a chart loaded, and bChartSaved is not
    ''' consulted.
    ''' </summary>
    Friend Sub MeasureSendBtn()
        Dim sfile As String

        sfile = gsSystemPath & "\Charts\" & gsFirstName & "_" & gsLastName & "_Chart.pdf"

        Try
            If gbChartLoadedFlag = False Then
                sMsg = "Please open a measurement chart."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            ' If the PDF is missing, the email dialog still opens without rebuilding it. If it
            ' exists, the chart's .docx of the same name is reloaded, styled, given a pagination
            ' footer and exported over the PDF.
            If (IO.File.Exists(sfile)) Then
                RTFLoadDocument(rtfSummary, IO.Path.ChangeExtension(sfile, ".docx"))    'create and open measurement chart as a rich edit form
                SetRTFPageStyle(rtfSummary)                             'set measurement chart page style
                RTFAddPaginationFooter(rtfSummary, gsFirstName & " " & gsChartLastName, True)           'enter the pagination footer content
                rtfSummary.ExportToPdf(sfile)                           'save the measurement chart as PDF
            End If

            gsSendFlag = "frmMeasure"
            frmEmail.ShowDialog()                                       'send in email 

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' In evaluation mode the sample chart is loaded and the routine leaves with no checks.
    ''' Otherwise it requires a chart that is both loaded and saved, and it refocuses the last-name
    ''' box when either is missing. bChartSaved is ByVal and only read here. ShowForm is called
    ''' before this form is disposed.
    ''' </summary>
    Friend Sub MeasureDoneBtn(bChartSaved As Boolean)
        If gbRetailMode = False Then
            gsLastName = "Measurements"
            gsFirstName = "Sample"
            LoadMeasurementChart()
        Else
            If gbChartLoadedFlag = False Or bChartSaved = False Then
                sMsg = "Please create and save a new chart or load an existing chart."
                CustomBox(sMsg, 1)
                frmMeasure.txtLastName.Focus()
                Exit Sub
            End If
        End If

        ' Leaving the measure screen reloads the measurement collections (as UnloadForms
        ' describes), while gsFormFlag still names this screen.
        SetInitialMeasurements()

        ' An empty flag, or one still naming this screen, is replaced with frmWelcome. Any other
        ' value, such as a form recorded before this screen opened, is shown as it stands.
        If gsFormFlag = String.Empty Or gsFormFlag = "frmMeasure" Then
            gsFormFlag = "frmWelcome"
        End If
        ShowForm()
        frmMeasure.Dispose()
    End Sub

    ''' <summary>
    ''' The button's Tag picks the photo slot 1 to 3. If the sender is not a SimpleButton,
    ''' DirectCast throws and the handler reports it. The stored name always ends in .png whatever
    ''' type is chosen; for "Smith", "Ann" and Tag 2 it is Smith_Ann_Photo2.png. If the Tag is
    ''' outside 1 to 3, no udtMeas field is set, but OpenMeasPhoto still runs and the update flag is
    ''' still set.
    ''' </summary>
    Friend Sub MeasureOpenPhotoBtns(sender As Object, sPhotoPath As String)
        Dim sPhotoName As String, sMeasureFile As String, sExtension As String
        Dim iPhoto As Integer, dSize As Double

        Dim sFullPhotoPath As String = sPhotoPath

        Try
            iPhoto = CInt(DirectCast(sender, SimpleButton).Tag)

            'get the name of the measurement photo
            With frmMeasure.CD1
                .DefaultExt = ".png"
                .Filter = "PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
                .AddExtension = True
                .FileName = String.Empty
            End With

            ' When the dialog is cancelled, nothing changes.
            If frmMeasure.CD1.ShowDialog() = DialogResult.OK Then
                sPhotoName = frmMeasure.CD1.FileName
                sExtension = ".png"

                'create unique photo names
                sMeasureFile = gsLastName & "_" & gsFirstName & "_Photo" & iPhoto & sExtension

                dSize = GetSizeKB(sPhotoName)

                ' The size is checked before any field changes, so a rejected file leaves the
                ' chart untouched. A 1250.4 KB file is rejected, and the message shows CInt of its
                ' size, 1250.
                If dSize > 1100.0# Then
                    sMsg = "The file size for this image is " & CInt(dSize) & " KB.  This image file is too large." & vbCrLf & vbCrLf
                    sMsg = sMsg & "File sizes for images should be no larger than 1000 KB (10 MB) for best performance." & vbCrLf & vbCrLf
                    sMsg = sMsg & "Please see the article Editing Digital Photographs on the Home screen Article tab for how to resize (scale) images."
                    CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If

                If sPhotoName <> String.Empty Then
                    'copy the photo to the working measurements photo
                    Select Case iPhoto
                        Case 1
                            udtMeas.Photo1 = sMeasureFile
                        Case 2
                            udtMeas.Photo2 = sMeasureFile
                        Case 3
                            udtMeas.Photo3 = sMeasureFile
                    End Select

                    OpenMeasPhoto(iPhoto, sFullPhotoPath, sMeasureFile, sPhotoName)
                    gbUpdateMeasPhoto(iPhoto) = True
                End If
            End If
        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' The confirmation comes before the Tag is read, and any answer other than Yes ends the
    ''' routine. For the chosen slot, the picture box is emptied and the file under Charts\Photos is
    ''' deleted only when it exists and FileInUse returns False. A locked file stays on disk while
    ''' the chart's photo name is still cleared.
    ''' </summary>
    Friend Sub MeasureClearPhotoBtns(sender As Object)
        Dim iPhoto As Integer
        Dim sFile As String = gsSystemPath & "\Charts\Photos\"

        Try
            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse <> MsgYes Then
                Exit Sub
            End If

            iPhoto = CInt(DirectCast(sender, SimpleButton).Tag)

            Select Case iPhoto
                Case 1
                    frmMeasure.picPhoto1.Image = Nothing

                    ' When Photo1 is already empty, the path is just the folder. File.Exists
                    ' returns False for a directory, so nothing is deleted.
                    If IO.File.Exists(sFile & udtMeas.Photo1) And Not FileInUse(sFile & udtMeas.Photo1) Then
                        Kill(sFile & udtMeas.Photo1)
                    End If

                    udtMeas.Photo1 = String.Empty

                Case 2
                    frmMeasure.picPhoto2.Image = Nothing

                    If IO.File.Exists(sFile & udtMeas.Photo2) And Not FileInUse(sFile & udtMeas.Photo2) Then
                        Kill(sFile & udtMeas.Photo2)
                    End If

                    udtMeas.Photo2 = String.Empty

                Case 3
                    frmMeasure.picPhoto3.Image = Nothing

                    If IO.File.Exists(sFile & udtMeas.Photo3) And Not FileInUse(sFile & udtMeas.Photo3) Then
                        Kill(sFile & udtMeas.Photo3)
                    End If

                    udtMeas.Photo3 = String.Empty

            End Select

            'clear the measurement photo
            picMeasPhoto(iPhoto).Image = Nothing
            gbUpdateMeasPhoto(iPhoto) = True

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the slot's picture box image as a PNG into Contents\Customers\ChartsPhotos, using the
    ''' Last_First_PhotoN name that the attach routine records. The confirmation message appears
    ''' even when the Tag matches no slot and nothing was saved.
    ''' </summary>
    Friend Sub MeasureSavePhotoBtns(sender As Object)
        Dim sFile As String, iPhoto As Integer
        Dim sFolder As String = gsSystemPath & "\Contents\Customers\ChartsPhotos\"
        Dim sExt As String = ".png"

        Try
            iPhoto = CInt(DirectCast(sender, SimpleButton).Tag)
            sFile = sFolder & gsLastName & "_" & gsFirstName & "_Photo" & iPhoto & sExt

            'save the picture file
            Select Case iPhoto
                Case 1
                    SaveImageFile(frmMeasure.picPhoto1.Image, sFile, ImageFormat.Png)
                Case 2
                    SaveImageFile(frmMeasure.picPhoto2.Image, sFile, ImageFormat.Png)
                Case 3
                    SaveImageFile(frmMeasure.picPhoto3.Image, sFile, ImageFormat.Png)
            End Select

            sMsg = "Photos have been saved to Contents\Customers\ChartsPhotos\"
            CustomBox(sMsg, MsgBoxOk)

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' iUnits 0 means inches with factor 1, and 1 means centimetres with factor 2.54. Any nonzero
    ''' value switches back to inches. CreateMeasurements divides entered lengths by dUnits, so
    ''' 91.44 entered in centimetres is stored as 36. The new unit is also copied to udtMeas, and
    ''' the chart list is reloaded.
    ''' </summary>
    Friend Sub MeasureUnitsBtn()
        'toggle inches to cm
        If udtGlobal.iUnits = 0 Then
            udtGlobal.iUnits = 1
            udtGlobal.dUnits = 2.54
            frmMeasure.btnUnits.Text = "CM"
        Else
            udtGlobal.iUnits = 0
            udtGlobal.dUnits = 1.0
            frmMeasure.btnUnits.Text = "IN"
        End If

        udtMeas.Units = udtGlobal.iUnits

        LoadChartListBox()
    End Sub

    Friend Sub MeasureDBBtn()
        Dim sLicenseFile As String = ""
        Dim iResult As Integer

        GetCodes(sLicenseFile, iResult)

        With frmMeasure.CD1
            .DefaultExt = ".sdf"
            .Filter = "Databases (*.sdf)|*.sdf|Databases (*.db)|*.db"
            .AddExtension = True
            .FileName = String.Empty
        End With

        If frmMeasure.CD1.ShowDialog = DialogResult.OK Then
            gsChartsData = "Data Source=" & frmMeasure.CD1.FileName & ";Password=" & sLicenseFile & ";"

            LoadSettings()
            LoadChartListBox()
        End If
    End Sub

    ''' <summary>
    ''' Only the box text is rewritten; udtGlobal's unit setting stays as it was. Lengths are
    ''' multiplied by 2.54 and passed through RoundNum, so 36 becomes 91.44 before rounding. Box 100
    ''' is included only when ProgramFlag is 1. If any box is not numeric, CDbl throws: boxes
    ''' already converted keep their new text, and later ones keep their old text.
    ''' </summary>
    Friend Sub MeasureInCmBtn()
        Try
            'convert inches to cm
            'bust, underbust, hip, waist, and neck measurements
            txtMeasure(1).Text = RoundNum(CDbl(txtMeasure(1).Text) * 2.54).ToString
            txtMeasure(2).Text = RoundNum(CDbl(txtMeasure(2).Text) * 2.54).ToString

            'bust-line length
            If udtGlobal.ProgramFlag = 1 Then
                txtMeasure(100).Text = RoundNum(CDbl(txtMeasure(100).Text) * 2.54).ToString
            End If

            txtMeasure(3).Text = RoundNum(CDbl(txtMeasure(3).Text) * 2.54).ToString          'back width
            txtMeasure(4).Text = RoundNum(CDbl(txtMeasure(4).Text) * 2.54).ToString          'neck circumference
            txtMeasure(5).Text = RoundNum(CDbl(txtMeasure(5).Text) * 2.54).ToString          'waist circumference
            txtMeasure(6).Text = RoundNum(CDbl(txtMeasure(6).Text) * 2.54).ToString          'hip circumference
            txtMeasure(7).Text = RoundNum(CDbl(txtMeasure(7).Text) * 2.54).ToString          'crotch length
            txtMeasure(8).Text = RoundNum(CDbl(txtMeasure(8).Text) * 2.54).ToString

            txtMeasure(9).Text = RoundNum(CDbl(txtMeasure(9).Text) * 2.54).ToString          'height
            ' Weight is multiplied by 0.4535 and converted with CInt, so 150 becomes 68.025 and
            ' then 68.
            txtMeasure(10).Text = CInt(CDbl(txtMeasure(10).Text) * 0.4535).ToString          'weight

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' This reverses the conversion above by dividing lengths by 2.54, with the same
    ''' partial-conversion behaviour when a box is not numeric. Box 100 is again included only when
    ''' ProgramFlag is 1.
    ''' </summary>
    Friend Sub MeasureCmInBtn()
        Try
            'convert cm to inches
            'bust, underbust, hip waist and neck measurements
            txtMeasure(1).Text = RoundNum(CDbl(txtMeasure(1).Text) / 2.54).ToString
            txtMeasure(2).Text = RoundNum(CDbl(txtMeasure(2).Text) / 2.54).ToString

            'bust-line length
            If udtGlobal.ProgramFlag = 1 Then
                txtMeasure(100).Text = RoundNum(CDbl(txtMeasure(100).Text) / 2.54).ToString
            End If
            txtMeasure(3).Text = RoundNum(CDbl(txtMeasure(3).Text) / 2.54).ToString          'back width
            txtMeasure(4).Text = RoundNum(CDbl(txtMeasure(4).Text) / 2.54).ToString          'neck circumference
            txtMeasure(5).Text = RoundNum(CDbl(txtMeasure(5).Text) / 2.54).ToString          'waist circumference
            txtMeasure(6).Text = RoundNum(CDbl(txtMeasure(6).Text) / 2.54).ToString          'hip circumference
            txtMeasure(7).Text = RoundNum(CDbl(txtMeasure(7).Text) / 2.54).ToString          'crotch length
            txtMeasure(8).Text = RoundNum(CDbl(txtMeasure(8).Text) / 2.54).ToString

            txtMeasure(9).Text = RoundNum(CDbl(txtMeasure(9).Text) / 2.54).ToString          'height
            ' Weight is read with CInt, multiplied by 2.2 and converted again, so 68 becomes 149.6
            ' and then 150.
            txtMeasure(10).Text = CInt(CInt(txtMeasure(10).Text) * 2.2).ToString             'weight

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when all seven Calc switches are True, and checking stops at the first one
    ''' that is False. If only BustDepth is False, the result is False, so Save calls
    ''' CreateMeasurements.
    ''' </summary>
    Friend Function CheckForCalcMeasures() As Boolean
        'create measurements if values are not added
        Dim bDone As Boolean = True

        If Calc.BraBustCir = False Then
            bDone = False
        ElseIf Calc.BraBustPt = False Then
            bDone = False
        ElseIf Calc.BustMound = False Then
            bDone = False
        ElseIf Calc.BustCurve = False Then
            bDone = False
        ElseIf Calc.BustDepth = False Then
            bDone = False
        ElseIf Calc.BustPoint = False Then
            bDone = False
        ElseIf Calc.BustRadius = False Then
            bDone = False
        End If

        Return bDone
    End Function

    ''' <summary>
    ''' Reads boxes 1 to 7, 9 and 10 and divides the lengths by dUnits so that udtMeas holds inches,
    ''' while weight is copied as entered. Underbust comes from the cup size. Each derived value is
    ''' calculated when its Calc switch is False and written back to box 100 in display units; when
    ''' the switch is True, the value is read from box 100. The order matters, because BraBustPt
    ''' uses whatever BustPoint holds. gbCalcMeasures is cleared at the end.
    ''' </summary>
    Friend Sub CreateMeasurements()
        Try
            'unadjusted measurements for basic bodice
            'TailorMatic 1
            udtMeas.ChestCir = CDbl(txtMeasure(1).Text) / udtGlobal.dUnits
            udtMeas.Cb = CDbl(txtMeasure(2).Text) / udtGlobal.dUnits
            udtMeas.BWidth = CDbl(txtMeasure(3).Text) / udtGlobal.dUnits
            udtMeas.NeckCir = CDbl(txtMeasure(4).Text) / udtGlobal.dUnits

            'TailorMatic 2
            udtMeas.WaistCir = CDbl(txtMeasure(5).Text) / udtGlobal.dUnits
            udtMeas.HipCir = CDbl(txtMeasure(6).Text) / udtGlobal.dUnits
            udtMeas.CrotchLength = CDbl(txtMeasure(7).Text) / udtGlobal.dUnits

            'height and weight
            udtMeas.Height = CDbl(txtMeasure(9).Text) / udtGlobal.dUnits
            udtMeas.Weight = CDbl(txtMeasure(10).Text)

            udtMeas.BraCupSize = Trim(cmbBraSize.Text)
            udtMeas.UnderBust = GetUnderbustMeasurement()

            If Calc.BustRadius = False Then
                'bust radius (top of the bust)
                udtMeas.BustRadius = 3.5 + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.125)
                txtMeasure(100).Text = RoundNum(udtMeas.BustRadius * udtGlobal.dUnits).ToString
            Else
                udtMeas.BustRadius = CDbl(txtMeasure(100).Text) / udtGlobal.dUnits
            End If

            If Calc.BustDepth = False Then
                'bust-line length to bust depth at point (half-circle depth)
                udtMeas.BustDepth = udtMeas.Cb * 0.6
                txtMeasure(100).Text = RoundNum(udtMeas.BustDepth * udtGlobal.dUnits).ToString
            Else
                udtMeas.BustDepth = CDbl(txtMeasure(100).Text)
            End If

            'bust point width for the foundation pattern
            udtMeas.BustPoint = udtMeas.BWidth / 2
            If Calc.BustPoint = False Then
                txtMeasure(100).Text = RoundNum(udtMeas.BustPoint * udtGlobal.dUnits).ToString
            Else
                udtMeas.BustPoint = CDbl(txtMeasure(100).Text)
            End If

            If Calc.BraBustCir = False Then
                'bust width at the bust-line
                udtMeas.BraBustCir = udtMeas.ChestCir + 1.0! + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.125)
                txtMeasure(100).Text = RoundNum(udtMeas.BraBustCir * udtGlobal.dUnits).ToString
            Else
                udtMeas.BraBustCir = CDbl(txtMeasure(100).Text)
            End If

            If Calc.BustMound = False Then
                'measurement from the top of the bust to the underarm
                udtMeas.BustMound = 10 + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.25)
                txtMeasure(100).Text = RoundNum(udtMeas.BustMound * udtGlobal.dUnits).ToString
            Else
                udtMeas.BustMound = CDbl(txtMeasure(100).Text)
            End If

            If Calc.BraBustPt = False Then
                'width of the front and back armscye
                udtMeas.BraBustPt = udtMeas.BustPoint / 1.6
                txtMeasure(100).Text = RoundNum(udtMeas.BraBustPt * udtGlobal.dUnits).ToString
            Else
                udtMeas.BraBustPt = CDbl(txtMeasure(100).Text)
            End If

            If Calc.BustCurve = False Then
                'bust point to top of the back
                udtMeas.BustCurve = 14.0! + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.25)
                txtMeasure(100).Text = RoundNum(udtMeas.BustCurve * udtGlobal.dUnits).ToString
            Else
                udtMeas.BustCurve = CDbl(txtMeasure(100).Text)
            End If

            gbCalcMeasures = False

        Catch excp As Exception
            Dim sMethodName As String

            sMethodName = Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sMethodName, excp)
        End Try
    End Sub

    ''' <summary>
    ''' Subtracts an amount from ChestCir based on the cup letter: 3 for AA, 4 for A, and one more
    ''' for each letter up to 20 for Q. ChestCir 36 with "C" gives 30. The match is exact on the
    ''' trimmed combo text. Any other text, including lowercase or empty, matches no case and
    ''' returns 0.
    ''' </summary>
    Function GetUnderbustMeasurement() As Double
        Dim dUnderBust As Double
        Select Case udtMeas.BraCupSize
            Case "AA"
                dUnderBust = udtMeas.ChestCir - 3.0
            Case "A"
                dUnderBust = udtMeas.ChestCir - 4.0
            Case "B"
                dUnderBust = udtMeas.ChestCir - 5.0
            Case "C"
                dUnderBust = udtMeas.ChestCir - 6.0
            Case "D"
                dUnderBust = udtMeas.ChestCir - 7.0
            Case "E"
                dUnderBust = udtMeas.ChestCir - 8.0
            Case "F"
                dUnderBust = udtMeas.ChestCir - 9.0
            Case "G"
                dUnderBust = udtMeas.ChestCir - 10.0
            Case "H"
                dUnderBust = udtMeas.ChestCir - 11.0
            Case "I"
                dUnderBust = udtMeas.ChestCir - 12.0
            Case "J"
                dUnderBust = udtMeas.ChestCir - 13.0
            Case "K"
                dUnderBust = udtMeas.ChestCir - 14.0
            Case "L"
                dUnderBust = udtMeas.ChestCir - 15.0
            Case "M"
                dUnderBust = udtMeas.ChestCir - 16.0
            Case "N"
                dUnderBust = udtMeas.ChestCir - 17.0
            Case "O"
                dUnderBust = udtMeas.ChestCir - 18.0
            Case "P"
                dUnderBust = udtMeas.ChestCir - 19.0
            Case "Q"
                dUnderBust = udtMeas.ChestCir - 20.0
        End Select

        Return dUnderBust
    End Function

End Module
