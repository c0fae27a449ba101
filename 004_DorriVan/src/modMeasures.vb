' Moves a body-measurement chart between the measure screen's controls and the shared udtMeas and
' udtNotes records, checks entries against plausible ranges, and resets everything when a chart is
' opened or cleared. Values sit in udtMeas in one base unit and appear on screen multiplied by
' udtGlobal.dUnits, so GetMeasures divides on the way in and SetMeasures multiplies on the way
' out. The range checks and the ease boxes use the same scale. OpenMeasurementChart blanks the
' screen and records, calls LoadMeasurementChart, then ShowMeasurementPhotos and SetMeasures;
' SetMeasures calls FormatNotesRTF for custom notes. GetStretchReduction separately fills the ease
' boxes and the stretch factors in udtSetting from the chosen stretch type.
Imports System.IO

Module modMeasures
    ''' <summary>
    ''' Warning text shared by every range check in CheckMeasurementInput; it is reassigned at the
    ''' start of each call and not read anywhere else in this module.
    ''' </summary>
    Private sMsg As String
    'Retrieve measurements from measure screen
    Friend Sub GetMeasures()
        ' Only boxes that hold text overwrite their udtMeas field; an empty box keeps whatever
        ' value the record already had. Dividing the Text by dUnits converts the string to a
        ' number implicitly, so non-numeric text throws, the Catch reports it, and no box after
        ' that one is copied.
        Try
            ' The names are read before any measurement, so they are captured even when a later
            ' box fails to convert.
            gsFirstName = Trim(frmMeasure.txtFirstName.Text)
            gsLastName = Trim(frmMeasure.txtLastName.Text)
            'Note: udtGlobal.dUnits is always for centimeters so it converts cm to in (also mm to cm)
            ' and udtGlobal.dUnits is for inches (also mms to ins) - but stored in centimeters.
            If txtMeasure(1).Text <> String.Empty Then
                ' Screen value over dUnits gives the stored base value: if dUnits were 2, a typed
                ' 90 is stored as RoundNum(45), and SetMeasures shows RoundNum(45 * 2) = 90 again.
                udtMeas.ChestCir = RoundNum(txtMeasure(1).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(2).Text <> String.Empty Then
                udtMeas.Cb = RoundNum(txtMeasure(2).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(3).Text <> String.Empty Then
                udtMeas.BWidth = RoundNum(txtMeasure(3).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(4).Text <> String.Empty Then
                udtMeas.NeckCir = RoundNum(txtMeasure(4).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(5).Text <> String.Empty Then
                udtMeas.WaistCir = RoundNum(txtMeasure(5).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(6).Text <> String.Empty Then
                udtMeas.HipCir = RoundNum(txtMeasure(6).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(7).Text <> String.Empty Then
                udtMeas.CrotchLength = RoundNum(txtMeasure(7).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(8).Text <> String.Empty Then
                udtMeas.Bicep = RoundNum(txtMeasure(8).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(9).Text <> String.Empty Then
                udtMeas.Height = RoundNum(txtMeasure(9).Text / udtGlobal.dUnits)
            End If

            If txtMeasure(10).Text <> String.Empty Then
                ' Weight is stored as typed, with no unit division or rounding, and SetMeasures
                ' shows it back the same way.
                udtMeas.Weight = txtMeasure(10).Text
            End If

            ' ToShortDateString uses the current culture, and ToString with a provider on the
            ' resulting String returns that same text, so DateEntered holds the culture's short
            ' date form that SetMeasures later parses.
            Dim sDateVal As String = frmMeasure.DTPicker1.Value.ToShortDateString()
            udtMeas.DateEntered = sDateVal.ToString(System.Globalization.CultureInfo.InvariantCulture)
            'DateEntered column must be nullable in chart table of db
            udtMeas.Notes = Trim(frmMeasure.rtfNotes.Text)
            udtMeas.SeatedFigure = chkSeatedFigure.Checked
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    'Set measurements on measure screen
    Friend Sub SetMeasures()
        ' Every box is overwritten from udtMeas, including ones whose field is zero, with each
        ' stored value multiplied by dUnits and rounded for display. ChartActive is pushed to its
        ' check box here, but GetMeasures does not read it back.
        Try
            txtMeasure(1).Text = RoundNum(udtMeas.ChestCir * udtGlobal.dUnits).ToString()
            txtMeasure(2).Text = RoundNum(udtMeas.Cb * udtGlobal.dUnits).ToString()
            txtMeasure(3).Text = RoundNum(udtMeas.BWidth * udtGlobal.dUnits).ToString()
            txtMeasure(4).Text = RoundNum(udtMeas.NeckCir * udtGlobal.dUnits).ToString()
            txtMeasure(5).Text = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits).ToString()
            txtMeasure(6).Text = RoundNum(udtMeas.HipCir * udtGlobal.dUnits).ToString()
            txtMeasure(7).Text = RoundNum(udtMeas.CrotchLength * udtGlobal.dUnits).ToString()
            txtMeasure(8).Text = RoundNum(udtMeas.Bicep * udtGlobal.dUnits).ToString()
            txtMeasure(9).Text = RoundNum(udtMeas.Height * udtGlobal.dUnits).ToString()
            txtMeasure(10).Text = udtMeas.Weight.ToString()
            frmMeasure.chkChartActive.Checked = udtMeas.ChartActive
            chkSeatedFigure.Checked = udtMeas.SeatedFigure
            frmMeasure.txtFirstName.Text = gsFirstName
            frmMeasure.txtLastName.Text = gsLastName

            ' Notes are rebuilt only when CustomNotes is set; otherwise rtfNotes keeps its current
            ' text, which OpenMeasurementChart has already emptied.
            If udtNotes.CustomNotes Then
                FormatNotesRTF()
            End If

            ' An empty date or a stored but unparseable date resets the picker to today.
            If udtMeas.DateEntered <> String.Empty Then
                Dim dateTimeValue As Date
                ' TryParse screens the stored text first, so the implicit string-to-Date
                ' assignment below runs only on text the current culture can parse; a failed parse
                ' sets the picker to today.
                Dim success = DateTime.TryParse(udtMeas.DateEntered, dateTimeValue)
                If success = True Then
                    If udtMeas.DateEntered IsNot Nothing Then
                        frmMeasure.DTPicker1.Value = udtMeas.DateEntered
                    End If
                Else
                    'Set date picker to today if no date stored in chart
                    frmMeasure.DTPicker1.Value = Today
                End If
            Else
                frmMeasure.DTPicker1.Value = Today
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    'Check the measurements entered are possible and alert user if incorrect
    Friend Sub CheckMeasurementInput()
        ' Tests only the box selected by giMeasIndex. The bounds are scaled by dUnits and rounded
        ' to whole numbers by CInt, so they are in the units the screen shows. Example: for box 1
        ' with dUnits of 1 the accepted range is 28 to 80, so 25 or 85 brings up the warning. The
        ' check only warns; the value stays in the box and nothing goes back to the caller.
        Try
            sMsg = "The measurement entered is likely incorrect.  Please check and re-enter."

            ' Index 10 (weight) and any index outside 1 to 9 have no case, so nothing is checked
            ' for them.
            Select Case giMeasIndex
                Case 1
                    ' Comparing the box text with an Integer converts the text to a number, so an
                    ' empty or non-numeric box throws and is reported by the Catch instead of
                    ' showing the warning. A value equal to a bound passes.
                    If txtMeasure(1).Text < CInt(28 * udtGlobal.dUnits) Or txtMeasure(1).Text > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 2
                    If txtMeasure(2).Text < CInt(10 * udtGlobal.dUnits) Or txtMeasure(2).Text > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 3
                    If txtMeasure(3).Text < CInt(10 * udtGlobal.dUnits) Or txtMeasure(3).Text > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 4
                    If txtMeasure(4).Text < CInt(10 * udtGlobal.dUnits) Or txtMeasure(4).Text > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 5
                    If txtMeasure(5).Text < CInt(20 * udtGlobal.dUnits) Or txtMeasure(5).Text > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 6
                    If txtMeasure(6).Text < CInt(28 * udtGlobal.dUnits) Or txtMeasure(6).Text > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 7
                    If txtMeasure(7).Text < CInt(15 * udtGlobal.dUnits) Or txtMeasure(7).Text > CInt(35 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 8
                    If txtMeasure(8).Text < CInt(8 * udtGlobal.dUnits) Or txtMeasure(8).Text > CInt(25 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
                Case 9
                    If txtMeasure(9).Text < CInt(30 * udtGlobal.dUnits) Or txtMeasure(9).Text > CInt(75 * udtGlobal.dUnits) Then
                        CustomBox(sMsg, MsgBoxOk)
                    End If
            End Select
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    'Is basic measurements data in chart
    Friend Function CheckForValidData() As Boolean
        ' The result starts as True and becomes False at the first of boxes 1 to 10 that is empty
        ' or exactly "0"; boxes after it are not examined. The match is on the exact text, so
        ' entries such as "0.0" or " 0" count as filled.
        CheckForValidData = True

        If txtMeasure(1).Text = String.Empty Or txtMeasure(1).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(2).Text = String.Empty Or txtMeasure(2).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(3).Text = String.Empty Or txtMeasure(3).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(4).Text = String.Empty Or txtMeasure(4).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(5).Text = String.Empty Or txtMeasure(5).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(6).Text = String.Empty Or txtMeasure(6).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(7).Text = String.Empty Or txtMeasure(7).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(8).Text = String.Empty Or txtMeasure(8).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(9).Text = String.Empty Or txtMeasure(9).Text = "0" Then
            CheckForValidData = False
        ElseIf txtMeasure(10).Text = String.Empty Or txtMeasure(10).Text = "0" Then
            CheckForValidData = False
        End If
    End Function
    'Load measurement from the database
    Friend Sub OpenMeasurementChart()
        Try
            ' gbOpenChart stays True while the controls and records are reset and refilled. It
            ' goes back to False only as the final step of a load that raised no exception.
            gbOpenChart = True
            frmMeasure.txtFirstName.Text = String.Empty
            frmMeasure.txtLastName.Text = String.Empty
            ' The boxes are blanked before the records are reset; if a later step fails, the
            ' screen is left showing these empty controls.
            txtMeasure(1).Text = String.Empty
            txtMeasure(2).Text = String.Empty
            txtMeasure(3).Text = String.Empty
            txtMeasure(4).Text = String.Empty
            txtMeasure(5).Text = String.Empty
            txtMeasure(6).Text = String.Empty
            txtMeasure(7).Text = String.Empty
            txtMeasure(8).Text = String.Empty
            txtMeasure(9).Text = String.Empty
            txtMeasure(10).Text = String.Empty
            chkSeatedFigure.Checked = False
            frmMeasure.rtfNotes.Text = String.Empty

            picMeasPhoto(1).Image = Nothing
            picMeasPhoto(2).Image = Nothing
            picMeasPhoto(3).Image = Nothing

            ' Every udtMeas field is zeroed, including Cf, FWidth, FSlope and BSlope, which have
            ' no box on this screen, and BodySide, which ClearChart does not reset.
            udtMeas.ChestCir = 0
            udtMeas.BWidth = 0
            udtMeas.NeckCir = 0
            udtMeas.WaistCir = 0
            udtMeas.HipCir = 0
            udtMeas.CrotchLength = 0
            udtMeas.Cf = 0
            udtMeas.FWidth = 0
            udtMeas.FSlope = 0
            udtMeas.Cb = 0
            udtMeas.BSlope = 0
            udtMeas.Bicep = 0
            udtMeas.Height = 0
            udtMeas.Weight = 0
            udtMeas.DateEntered = String.Empty
            udtMeas.Notes = String.Empty
            udtMeas.Units = 0
            udtMeas.BodySide = 0
            udtMeas.SeatedFigure = False
            udtMeas.Photo1 = String.Empty
            udtMeas.Photo2 = String.Empty
            udtMeas.Photo3 = String.Empty

            ' Emptying the labels and texts and turning CustomNotes off means SetMeasures skips
            ' FormatNotesRTF unless the loaded chart sets CustomNotes again.
            udtNotes.Note1 = String.Empty
            udtNotes.Note2 = String.Empty
            udtNotes.Note3 = String.Empty
            udtNotes.Note4 = String.Empty
            udtNotes.Note5 = String.Empty
            udtNotes.Note6 = String.Empty
            udtNotes.Note7 = String.Empty
            udtNotes.Note8 = String.Empty
            udtNotes.Note9 = String.Empty
            udtNotes.Note10 = String.Empty

            udtNotes.NoteText1 = String.Empty
            udtNotes.NoteText2 = String.Empty
            udtNotes.NoteText3 = String.Empty
            udtNotes.NoteText4 = String.Empty
            udtNotes.NoteText5 = String.Empty
            udtNotes.NoteText6 = String.Empty
            udtNotes.NoteText7 = String.Empty
            udtNotes.NoteText8 = String.Empty
            udtNotes.NoteText9 = String.Empty
            udtNotes.NoteText10 = String.Empty
            udtNotes.GeneralNotes = String.Empty
            udtNotes.CustomNotes = False

            ' These copies take gsFirstName and gsLastName as they stand before
            ' LoadMeasurementChart runs; blanking the text boxes above did not change the globals.
            gsChartLastName = gsLastName
            gsChartFirstName = gsFirstName

            'Form unloading not working properly for all forms and screen options - if form not measure then unload
            'explicitely (do not know why unload doesn't always work!)
            If Not gsPrevFormLoadedFlag = "frmMeasure" Then
                UnloadPrevFormLoaded()
                gsPrevFormLoadedFlag = String.Empty
            End If

            'Set to empty to avoid unnecessary photo change on select
            udtMeas.Photo1 = String.Empty
            udtMeas.Photo2 = String.Empty
            udtMeas.Photo3 = String.Empty

            picMeasPhoto(1).Image = Nothing
            picMeasPhoto(2).Image = Nothing
            picMeasPhoto(3).Image = Nothing

            ' ShowMeasurementPhotos and SetMeasures read only udtMeas, udtNotes and the global
            ' names, so whatever LoadMeasurementChart puts there must be in place before these two
            ' calls.
            LoadMeasurementChart()
            ShowMeasurementPhotos()

            SetMeasures()

            UpdateSettings()
            frmMeasure.btnNotes.Enabled = True
            gbChartLoadedFlag = True
            ' Index 1 is the box CheckMeasurementInput tests until the selection changes.
            giMeasIndex = 1

            'Generate measure help page and show
            GenerateMeasuresHelpHTML()

            ' The help page is shown only if GenerateMeasuresHelpHTML left a file at
            ' gsMeasHelpHTML; otherwise the browser goes to a blank page, so help from an earlier
            ' chart is not left showing.
            If File.Exists(gsMeasHelpHTML) Then
                frmMeasure.webMeasuresHelp.Navigate(gsMeasHelpHTML)
            Else
                frmMeasure.webMeasuresHelp.Navigate("about:blank")
            End If

            ' The status bar uses the global names as they stand after loading, not the gsChart
            ' copies taken earlier.
            frmMain.sbChartName.Caption = "Chart: " & gsFirstName & " " & gsLastName
            gbOpenChart = False
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the chart's saved photos (udtMeas.Photo1 … Photo3, files in Charts\Photos) in its picture boxes.
    ''' </summary>
    Friend Sub ShowMeasurementPhotos()
        ' Names sit in a zero-based array while the picture boxes are numbered 1 to 3, hence
        ' sNames(i - 1) for box i.
        Dim sNames() As String = {udtMeas.Photo1, udtMeas.Photo2, udtMeas.Photo3}
        For i As Integer = 1 To 3
            Dim sFile As String = gsSystemPath & "\Charts\Photos\" & sNames(i - 1)
            ' A blank name or a missing file skips that box and leaves its current image in place;
            ' OpenMeasurementChart sets all three to Nothing before calling this.
            If String.IsNullOrEmpty(sNames(i - 1)) OrElse Not File.Exists(sFile) Then Continue For
            ' The image is built from bytes already read into memory rather than from the path, so
            ' it does not hold the file open. The stream is left undisposed, which
            ' Image.FromStream needs while the image is in use. There is no Try here, so a file
            ' that is not a valid image throws to the caller.
            picMeasPhoto(i).Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sFile)))
            picMeasPhoto(i).SizeMode = PictureBoxSizeMode.Zoom
        Next
    End Sub

    'Clear the chart from the measure screen
    Friend Sub ClearChart()
        ' Resets the screen, the global names and both records to empty, disables the Notes
        ' button, and clears gbChartLoadedFlag and the status-bar chart name, reversing what
        ' OpenMeasurementChart sets. Unlike OpenMeasurementChart, it leaves gbOpenChart, BodySide
        ' and the gsChart names alone and loads nothing afterwards.
        Try
            frmMeasure.txtFirstName.Text = String.Empty
            frmMeasure.txtLastName.Text = String.Empty
            txtMeasure(1).Text = String.Empty
            txtMeasure(2).Text = String.Empty
            txtMeasure(3).Text = String.Empty
            txtMeasure(4).Text = String.Empty
            txtMeasure(5).Text = String.Empty
            txtMeasure(6).Text = String.Empty
            txtMeasure(7).Text = String.Empty
            txtMeasure(8).Text = String.Empty
            txtMeasure(9).Text = String.Empty
            txtMeasure(10).Text = String.Empty
            chkSeatedFigure.Checked = False
            frmMeasure.rtfNotes.Text = String.Empty
            picMeasPhoto(1).Image = Nothing
            picMeasPhoto(2).Image = Nothing
            picMeasPhoto(3).Image = Nothing
            frmMeasure.btnNotes.Enabled = False
            ' With the globals emptied, a following OpenMeasurementChart copies empty names into
            ' gsChartFirstName and gsChartLastName.
            gsFirstName = String.Empty
            gsLastName = String.Empty

            udtMeas.ChestCir = 0
            udtMeas.BWidth = 0
            udtMeas.NeckCir = 0
            udtMeas.WaistCir = 0
            udtMeas.HipCir = 0
            udtMeas.CrotchLength = 0
            udtMeas.Cf = 0
            udtMeas.FWidth = 0
            udtMeas.FSlope = 0
            udtMeas.Cb = 0
            udtMeas.BSlope = 0
            udtMeas.Bicep = 0
            udtMeas.Height = 0
            udtMeas.Weight = 0
            udtMeas.DateEntered = String.Empty
            udtMeas.Notes = String.Empty
            udtMeas.Units = 0
            udtMeas.SeatedFigure = False
            udtMeas.Photo1 = String.Empty
            udtMeas.Photo2 = String.Empty
            udtMeas.Photo3 = String.Empty

            udtNotes.Note1 = String.Empty
            udtNotes.Note2 = String.Empty
            udtNotes.Note3 = String.Empty
            udtNotes.Note4 = String.Empty
            udtNotes.Note5 = String.Empty
            udtNotes.Note6 = String.Empty
            udtNotes.Note7 = String.Empty
            udtNotes.Note8 = String.Empty
            udtNotes.Note9 = String.Empty
            udtNotes.Note10 = String.Empty

            udtNotes.NoteText1 = String.Empty
            udtNotes.NoteText2 = String.Empty
            udtNotes.NoteText3 = String.Empty
            udtNotes.NoteText4 = String.Empty
            udtNotes.NoteText5 = String.Empty
            udtNotes.NoteText6 = String.Empty
            udtNotes.NoteText7 = String.Empty
            udtNotes.NoteText8 = String.Empty
            udtNotes.NoteText9 = String.Empty
            udtNotes.NoteText10 = String.Empty
            udtNotes.GeneralNotes = String.Empty
            udtNotes.CustomNotes = False

            gbChartLoadedFlag = False
            frmMain.sbChartName.Caption = String.Empty
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    'Set preset ease values subject to stretch setting for right and left side individually
    Friend Sub GetStretchReduction()
        ' Stretch types 0 and 1 refresh the ease values and types above 2 may zero them; type 2
        ' fails both tests and leaves ease untouched. The factor chosen below is only stored in
        ' udtSetting, not applied here.
        Try
            If udtSetting.StretchType < 2 Then
                ' When gbLoadStyle is set, the ease values already in udtSetting are kept;
                ' otherwise they are replaced by the udtDefault values.
                If Not gbLoadStyle Then
                    udtSetting.ChestEase = udtDefault.ChestEase
                    udtSetting.WaistEase = udtDefault.WaistEase
                    udtSetting.HipEase = udtDefault.HipEase
                End If

                ' The chest ease box is written only for garment types 2, 4 and 5, while the waist
                ' and hip boxes are written for every garment type.
                Select Case giGarmentType
                    Case 2, 4, 5
                        If udtSetting.ChestEase = 0 Then
                            If cmbChestEase IsNot Nothing Then cmbChestEase.Text = "0"
                        Else
                            ' Displayed ease is the stored value times dUnits, as in SetMeasures:
                            ' a stored 5 with dUnits of 2 shows RoundNum(10). Any of the three
                            ' combos may be Nothing, so each write is guarded.
                            If cmbChestEase IsNot Nothing Then cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString()
                        End If
                    Case Else
                End Select

                ' A zero ease is written as the literal "0" rather than being passed through
                ' RoundNum.
                If udtSetting.WaistEase = 0 Then
                    If cmbWaistEase IsNot Nothing Then cmbWaistEase.Text = "0"
                Else
                    If cmbWaistEase IsNot Nothing Then cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString()
                End If

                If udtSetting.HipEase = 0 Then
                    If cmbHipEase IsNot Nothing Then cmbHipEase.Text = "0"
                Else
                    If cmbHipEase IsNot Nothing Then cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString()
                End If
            ElseIf udtSetting.StretchType > 2 Then
                ' With udtDefault.ZeroEase set, stretch types above 2 force ease to zero both on
                ' screen and in udtSetting; without it, this branch changes nothing.
                If udtDefault.ZeroEase Then
                    If cmbChestEase IsNot Nothing Then cmbChestEase.Text = "0"
                    If cmbWaistEase IsNot Nothing Then cmbWaistEase.Text = "0"
                    If cmbHipEase IsNot Nothing Then cmbHipEase.Text = "0"
                    udtSetting.ChestEase = 0
                    udtSetting.WaistEase = 0
                    udtSetting.HipEase = 0
                End If
            End If

            'Adjust to accommodate stretch types
            'Stretchreduction now done in patform.
            Select Case udtSetting.StretchType
                ' Each stretch type maps to a multiplier of at most 1; type 4 gives 0.94, which
                ' takes 6 percent off whatever it scales. Unknown types, including negatives and
                ' anything above 8, get 1.
                Case 0  'No-Stretch
                    udtSetting.StretchReduction = 1
                Case 1  'Very Low-Stretch
                    udtSetting.StretchReduction = 0.99
                Case 2  'Low-Stretch
                    udtSetting.StretchReduction = 0.98
                Case 3  'Moderate-Stretch
                    udtSetting.StretchReduction = 0.96
                Case 4  'High-Stretch
                    udtSetting.StretchReduction = 0.94
                'Change VHS reduction to 0.85 from 0.8 - resulted in tight fit
                Case 5  'Very High-Stretch
                    udtSetting.StretchReduction = 0.85
                Case 6  'Extremely High-Stretch
                    udtSetting.StretchReduction = 0.8
                Case 7  '4-way-2-way-Stretch
                    udtSetting.StretchReduction = 0.9

                    ' Only type 7 sets FourWayStretchReduction: 0.9 for the Bodysuit and Leotard
                    ' style names and 0.95 for any other. Other stretch types leave its earlier
                    ' value in place.
                    Select Case udtStyleText.UStyle
                        Case "Bodysuit", "Leotard"
                            udtSetting.FourWayStretchReduction = 0.9
                        Case Else
                            udtSetting.FourWayStretchReduction = 0.95
                    End Select
                Case 8    'No-Stretch pattern open
                    ' Type 8 uses the same 0.8 factor as type 6.
                    udtSetting.StretchReduction = 0.8
                Case Else
                    udtSetting.StretchReduction = 1
            End Select
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    'Note use \r between paragraphs if using a para look otherwise new lines will match the paragraph
    Friend Sub FormatNotesRTF()
        ' Rebuilds rtfNotes from udtNotes. Each of Note1 to Note10 with a non-empty label becomes
        ' a paragraph: the label in bold Verdana 8, then a tab and its text in regular weight.
        ' GeneralNotes, if present, comes last under the label Notes. A note whose label is empty
        ' is left out even when its text is filled.
        Dim sTemp As String

        Try
            ' DoEvents lets pending window messages run before the box is emptied and refilled.
            Application.DoEvents()
            ' The box is emptied even when CustomNotes is False, and in that case it stays empty.
            frmMeasure.rtfNotes.Text = String.Empty

            If udtNotes.CustomNotes Then
                frmMeasure.rtfNotes.SelectionAlignment = HorizontalAlignment.Left
                ' SelectedText inserts at the caret using the font set just before it, so each
                ' SelectionFont change must come before the text it formats. The leading vbCr
                ' opens the block with an empty paragraph.
                frmMeasure.rtfNotes.SelectedText = vbCr

                If udtNotes.Note1 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note1 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText1
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    'Use Cr and Lf so paragraphs directly after each other
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If
                If udtNotes.Note2 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note2 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText2
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If
                If udtNotes.Note3 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note3 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText3
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If
                If udtNotes.Note4 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note4 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText4
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If
                If udtNotes.Note5 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note5 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText5
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If
                If udtNotes.Note6 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note6 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText6
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If
                If udtNotes.Note7 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note7 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText7
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If
                If udtNotes.Note8 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note8 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText8
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If

                If udtNotes.Note9 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note9 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText9
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If

                If udtNotes.Note10 <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    sTemp = "  " & udtNotes.Note10 & ": " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.NoteText10
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                    frmMeasure.rtfNotes.SelectedText = vbCr
                End If

                If udtNotes.GeneralNotes <> String.Empty Then
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Bold)
                    ' General notes get no trailing vbCr, so the block ends with the line feed
                    ' after their text.
                    sTemp = "  Notes: " & vbTab
                    frmMeasure.rtfNotes.SelectedText = sTemp
                    frmMeasure.rtfNotes.SelectionFont = New Font("Verdana", 8, FontStyle.Regular)
                    sTemp = udtNotes.GeneralNotes
                    frmMeasure.rtfNotes.SelectedText = sTemp & vbLf
                End If
                ' Moving the caret to 0 leaves the box at the start of the notes rather than after
                ' the last insertion.
                frmMeasure.rtfNotes.SelectionStart = 0
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
