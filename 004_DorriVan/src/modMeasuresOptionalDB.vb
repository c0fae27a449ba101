Option Explicit On

''' <summary>
''' The optional measurements of a chart (udtOptionalChart: lengths, bust and hip extras and ten
''' custom measurements with their captions), one OptionalCharts row per client (FirstName,
''' LastName). The default captions (DMeasText…) are a program setting kept in Config.
''' </summary>
Module modMeasuresOptionalDB

    ''' <summary>
    ''' Names of the udtOptionalChart fields that hold the default captions. They go to RecordValues
    ''' and RecordToStructure as the second argument, as sNoteSettings does for udtNotes, so they
    ''' stay out of OptionalCharts rows and a loaded row cannot overwrite them.
    ''' </summary>
    Private ReadOnly sDefaultCaptions() As String = {"DMeasText1", "DMeasText2", "DMeasText3", "DMeasText4", "DMeasText5",
                                                      "DMeasText6", "DMeasText7", "DMeasText8", "DMeasText9", "DMeasText10"}

    ''' <summary>
    ''' Builds the column/value set that both the insert and the update use: every other field of
    ''' udtOptionalChart plus the two name keys. A name that is Nothing is stored as an empty
    ''' string.
    ''' </summary>
    Private Function OptionalValues() As Dictionary(Of String, Object)
        Dim oValues As Dictionary(Of String, Object) = RecordValues(udtOptionalChart, sDefaultCaptions)
        oValues("FirstName") = If(gsFirstName, "")
        oValues("LastName") = If(gsLastName, "")
        Return oValues
    End Function

    ''' <summary>
    ''' Loads the optional measurements of gsFirstName gsLastName; a chart without any leaves them
    ''' cleared.
    ''' </summary>
    Friend Sub LoadOptionalMeasurementChart()
        Try
            ' New NewOptionalChart clears every field, the default captions included. The defaults
            ' are kept here and copied back, so switching charts leaves the old chart's values
            ' behind but keeps the program setting.
            Dim oDefaults As NewOptionalChart = udtOptionalChart
            udtOptionalChart = New NewOptionalChart
            With udtOptionalChart
                .DMeasText1 = oDefaults.DMeasText1 : .DMeasText2 = oDefaults.DMeasText2 : .DMeasText3 = oDefaults.DMeasText3
                .DMeasText4 = oDefaults.DMeasText4 : .DMeasText5 = oDefaults.DMeasText5 : .DMeasText6 = oDefaults.DMeasText6
                .DMeasText7 = oDefaults.DMeasText7 : .DMeasText8 = oDefaults.DMeasText8 : .DMeasText9 = oDefaults.DMeasText9
                .DMeasText10 = oDefaults.DMeasText10
            End With
            ' ChartKeys is built twice, once for the WHERE text and once for its parameters; both
            ' read gsFirstName and gsLastName, so these must be set first. With no row, every
            ' measurement stays 0 and every MeasText stays empty.
            Dim dt As DataTable = SelectRows(gsChartsData, "SELECT * FROM OptionalCharts WHERE " & KeyClause(ChartKeys()), ChartKeys())
            If dt.Rows.Count > 0 Then udtOptionalChart = CType(RecordToStructure(dt.Rows(0), udtOptionalChart, sDefaultCaptions), NewOptionalChart)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' True when OptionalCharts already has a row for the current names. A failing query is
    ''' reported and counts as no row.
    ''' </summary>
    Friend Function CheckForOptionalMeasurementRecord() As Boolean
        Try
            Return SelectRows(gsChartsData, "SELECT FirstName FROM OptionalCharts WHERE " & KeyClause(ChartKeys()), ChartKeys()).Rows.Count > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds a new row and does not check for an existing one. Unlike SaveMeasurementChart, it does
    ''' not refresh the chart list.
    ''' </summary>
    Friend Sub SaveOptionalMeasurementChart()
        Try
            InsertRecord(gsChartsData, "OptionalCharts", OptionalValues())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the row that matches the current names. If the names changed after loading, the
    ''' keys match the new names' row, not the loaded one.
    ''' </summary>
    Friend Sub UpdateOptionalMeasurementChart()
        Try
            UpdateRecord(gsChartsData, "OptionalCharts", OptionalValues(), ChartKeys())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the optional row; the Charts row and photos are handled by
    ''' DeleteMeasurementRecord.
    ''' </summary>
    Friend Sub DeleteOptionalMeasurementRecord()
        Try
            ExecuteSQL(gsChartsData, "DELETE FROM OptionalCharts WHERE " & KeyClause(ChartKeys()), ChartKeys())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A number typed in an optional box, in inches (display value / dUnits), or 0 when empty.
    ''' </summary>
    Private Function BoxValue(ByVal box As Control) As Double
        ' A blank box gives 0, which CheckForOptionalData and BoxText treat as unfilled. Val reads
        ' the leading number, so text with no number also gives 0. Dividing by dUnits turns the
        ' display value into inches: with dUnits 2, "5" becomes RoundNum(2.5).
        If box.Text.Trim = String.Empty Then Return 0
        Return RoundNum(Val(box.Text) / udtGlobal.dUnits)
    End Function

    ''' <summary>
    ''' Copies the optional boxes and the custom captions of the chart screen into udtOptionalChart.
    ''' </summary>
    Friend Sub GetOptionalMeasures()
        Try
            With udtOptionalChart
                ' ShortLength, KneeLength, FloorLength, InseamLength, KneeDepth and SideseamFloor
                ' go through CInt, so they keep whole inches only. CInt rounds halves to even: 2.5
                ' becomes 2 and 3.5 becomes 4. The other fields keep fractions.
                .ShortLength = CInt(BoxValue(frmMeasure.txtShortLength))
                .KneeLength = CInt(BoxValue(frmMeasure.txtKneeLength))
                .FloorLength = CInt(BoxValue(frmMeasure.txtFloorLength))
                .InseamLength = CInt(BoxValue(frmMeasure.txtInseamLength))
                .ElbowLength = BoxValue(frmMeasure.txtElbowLength)
                .WristLength = BoxValue(frmMeasure.txtWristLength)
                .KneeDepth = CInt(BoxValue(frmMeasure.txtKneeDepth))
                .UnderBust = BoxValue(frmMeasure.txtUnderBust)
                .DartPtVert = BoxValue(frmMeasure.txtDartPtVert)
                .DartPtHorz = BoxValue(frmMeasure.txtDartHorz)
                .HighHipCir = BoxValue(frmMeasure.txtHighHipCir)
                .SideseamFloor = CInt(BoxValue(frmMeasure.txtSideseamFloor))
                ' Each caption is taken from its label as shown, so the caption on screen is saved
                ' with the chart next to its value.
                .Meas1 = BoxValue(frmMeasure.txtMeas1) : .MeasText1 = frmMeasure.lblMeas1.Text
                .Meas2 = BoxValue(frmMeasure.txtMeas2) : .MeasText2 = frmMeasure.lblMeas2.Text
                .Meas3 = BoxValue(frmMeasure.txtMeas3) : .MeasText3 = frmMeasure.lblMeas3.Text
                .Meas4 = BoxValue(frmMeasure.txtMeas4) : .MeasText4 = frmMeasure.lblMeas4.Text
                .Meas5 = BoxValue(frmMeasure.txtMeas5) : .MeasText5 = frmMeasure.lblMeas5.Text
                .Meas6 = BoxValue(frmMeasure.txtMeas6) : .MeasText6 = frmMeasure.lblMeas6.Text
                .Meas7 = BoxValue(frmMeasure.txtMeas7) : .MeasText7 = frmMeasure.lblMeas7.Text
                .Meas8 = BoxValue(frmMeasure.txtMeas8) : .MeasText8 = frmMeasure.lblMeas8.Text
                .Meas9 = BoxValue(frmMeasure.txtMeas9) : .MeasText9 = frmMeasure.lblMeas9.Text
                .Meas10 = BoxValue(frmMeasure.txtMeas10) : .MeasText10 = frmMeasure.lblMeas10.Text
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module

''' <summary>
''' The optional measurements on the chart screen.
''' </summary>
Module modMeasuresOptional

    ''' <summary>
    ''' True when any optional or custom measurement of the chart is filled.
    ''' </summary>
    Friend Function CheckForOptionalData() As Boolean
        ' Only the numeric fields count, so a chart whose custom captions are set but whose values
        ' are all 0 reports no optional data.
        With udtOptionalChart
            Return .ShortLength <> 0 Or .KneeLength <> 0 Or .FloorLength <> 0 Or .InseamLength <> 0 Or .ElbowLength <> 0 Or
                   .WristLength <> 0 Or .KneeDepth <> 0 Or .UnderBust <> 0 Or .DartPtVert <> 0 Or .DartPtHorz <> 0 Or
                   .HighHipCir <> 0 Or .SideseamFloor <> 0 Or .Meas1 <> 0 Or .Meas2 <> 0 Or .Meas3 <> 0 Or .Meas4 <> 0 Or
                   .Meas5 <> 0 Or .Meas6 <> 0 Or .Meas7 <> 0 Or .Meas8 <> 0 Or .Meas9 <> 0 Or .Meas10 <> 0
        End With
    End Function

    ''' <summary>
    ''' A stored value for its box in display units, empty for 0.
    ''' </summary>
    Private Function BoxText(ByVal dValue As Double) As String
        ' Reverses BoxValue: inches times dUnits, so with dUnits 2 a stored 2.5 shows as
        ' RoundNum(5). A 0 shows as a blank box, not "0".
        If dValue = 0 Then Return String.Empty
        Return RoundNum(dValue * udtGlobal.dUnits).ToString
    End Function

    ''' <summary>
    ''' Loads the optional measurements of the open chart and shows them with their captions.
    ''' </summary>
    Friend Sub OpenOptionalMeasurementChart()
        Try
            ' Loads first so udtOptionalChart holds this chart before the boxes are filled. For a
            ' chart with no optional row, every box is blank and every caption label is emptied.
            ' SetDefaultMeasurementLabels refills only captions whose default is not empty.
            LoadOptionalMeasurementChart()
            With udtOptionalChart
                frmMeasure.txtShortLength.Text = BoxText(.ShortLength)
                frmMeasure.txtKneeLength.Text = BoxText(.KneeLength)
                frmMeasure.txtFloorLength.Text = BoxText(.FloorLength)
                frmMeasure.txtInseamLength.Text = BoxText(.InseamLength)
                frmMeasure.txtElbowLength.Text = BoxText(.ElbowLength)
                frmMeasure.txtWristLength.Text = BoxText(.WristLength)
                frmMeasure.txtKneeDepth.Text = BoxText(.KneeDepth)
                frmMeasure.txtUnderBust.Text = BoxText(.UnderBust)
                frmMeasure.txtDartPtVert.Text = BoxText(.DartPtVert)
                frmMeasure.txtDartHorz.Text = BoxText(.DartPtHorz)
                frmMeasure.txtHighHipCir.Text = BoxText(.HighHipCir)
                frmMeasure.txtSideseamFloor.Text = BoxText(.SideseamFloor)
                frmMeasure.txtMeas1.Text = BoxText(.Meas1) : frmMeasure.lblMeas1.Text = .MeasText1
                frmMeasure.txtMeas2.Text = BoxText(.Meas2) : frmMeasure.lblMeas2.Text = .MeasText2
                frmMeasure.txtMeas3.Text = BoxText(.Meas3) : frmMeasure.lblMeas3.Text = .MeasText3
                frmMeasure.txtMeas4.Text = BoxText(.Meas4) : frmMeasure.lblMeas4.Text = .MeasText4
                frmMeasure.txtMeas5.Text = BoxText(.Meas5) : frmMeasure.lblMeas5.Text = .MeasText5
                frmMeasure.txtMeas6.Text = BoxText(.Meas6) : frmMeasure.lblMeas6.Text = .MeasText6
                frmMeasure.txtMeas7.Text = BoxText(.Meas7) : frmMeasure.lblMeas7.Text = .MeasText7
                frmMeasure.txtMeas8.Text = BoxText(.Meas8) : frmMeasure.lblMeas8.Text = .MeasText8
                frmMeasure.txtMeas9.Text = BoxText(.Meas9) : frmMeasure.lblMeas9.Text = .MeasText9
                frmMeasure.txtMeas10.Text = BoxText(.Meas10) : frmMeasure.lblMeas10.Text = .MeasText10
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the optional and custom boxes and their captions.
    ''' </summary>
    Friend Sub ClearOptionalChart()
        ' The caption labels are in the same list, so they are emptied too. Only the screen
        ' changes: udtOptionalChart keeps its values until GetOptionalMeasures copies the emptied
        ' boxes back.
        Dim boxes() As Control = {frmMeasure.txtShortLength, frmMeasure.txtKneeLength, frmMeasure.txtFloorLength, frmMeasure.txtInseamLength,
            frmMeasure.txtElbowLength, frmMeasure.txtWristLength, frmMeasure.txtKneeDepth, frmMeasure.txtUnderBust, frmMeasure.txtDartPtVert,
            frmMeasure.txtDartHorz, frmMeasure.txtHighHipCir, frmMeasure.txtSideseamFloor,
            frmMeasure.txtMeas1, frmMeasure.txtMeas2, frmMeasure.txtMeas3, frmMeasure.txtMeas4, frmMeasure.txtMeas5,
            frmMeasure.txtMeas6, frmMeasure.txtMeas7, frmMeasure.txtMeas8, frmMeasure.txtMeas9, frmMeasure.txtMeas10,
            frmMeasure.lblMeas1, frmMeasure.lblMeas2, frmMeasure.lblMeas3, frmMeasure.lblMeas4, frmMeasure.lblMeas5,
            frmMeasure.lblMeas6, frmMeasure.lblMeas7, frmMeasure.lblMeas8, frmMeasure.lblMeas9, frmMeasure.lblMeas10}
        For Each box As Control In boxes
            box.Text = String.Empty
        Next
    End Sub

End Module
