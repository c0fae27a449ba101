Option Explicit On

Imports System.IO

''' <summary>
''' Measurement charts in the charts database: one Charts row per client (FirstName, LastName)
''' holding the measurements (udtMeas) and the chart's notes (udtNotes), with the photos kept as
''' files Last_First_PhotoN.png in Charts\Photos.
''' </summary>
Module modMeasuresDB

    'udtNotes fields that are program settings, not part of a chart
    Private ReadOnly sNoteSettings() As String = {"NoteN"}

    Friend Function ChartKeys() As Dictionary(Of String, Object)
        Return Params("FirstName", gsFirstName, "LastName", gsLastName)
    End Function

    ''' <summary>
    ''' Fills the chart list with "Last First" for every chart, or only the active ones unless all
    ''' charts are shown; active charts get image 1, inactive ones image 0.
    ''' </summary>
    Friend Sub LoadChartListBox()
        Try
            Dim sSQL As String = "SELECT FirstName, LastName, ChartActive FROM Charts"
            If Not udtGlobal.ShowAllCharts Then sSQL &= " WHERE ChartActive = 1"
            sSQL &= " ORDER BY LastName, FirstName"
            Dim dt As DataTable = SelectRows(gsChartsData, sSQL, Nothing)

            frmMeasure.lstCharts.Items.Clear()
            For Each r As DataRow In dt.Rows
                Dim bActive As Boolean = Not IsDBNull(r.Item("ChartActive")) AndAlso CBool(r.Item("ChartActive"))
                frmMeasure.lstCharts.Items.Add(New DevExpress.XtraEditors.ImageListBoxItem(r.Item("LastName").ToString & " " & r.Item("FirstName").ToString, If(bActive, 1, 0)))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' True when a chart of gsFirstName gsLastName is saved.
    ''' </summary>
    Friend Function CheckForMeasurementRecord() As Boolean
        Try
            Return SelectRows(gsChartsData, "SELECT FirstName FROM Charts WHERE " & KeyClause(ChartKeys()), ChartKeys()).Rows.Count > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

    Private Function ChartValues() As Dictionary(Of String, Object)
        Dim oValues As Dictionary(Of String, Object) = RecordValues(udtMeas, Nothing)
        For Each kv In RecordValues(udtNotes, sNoteSettings)
            oValues(kv.Key) = kv.Value
        Next
        oValues("FirstName") = If(gsFirstName, "")
        oValues("LastName") = If(gsLastName, "")
        Return oValues
    End Function

    ''' <summary>
    ''' Saves the chart on screen (udtMeas, udtNotes) as a new row, listed at once.
    ''' </summary>
    Friend Sub SaveMeasurementChart()
        Try
            InsertRecord(gsChartsData, "Charts", ChartValues())
            LoadChartListBox()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the chart on screen over its saved row.
    ''' </summary>
    Friend Sub UpdateMeasurementChart()
        Try
            UpdateRecord(gsChartsData, "Charts", ChartValues(), ChartKeys())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chart of gsFirstName gsLastName into udtMeas and udtNotes.
    ''' </summary>
    Friend Sub LoadMeasurementChart()
        Try
            Dim dt As DataTable = SelectRows(gsChartsData, "SELECT * FROM Charts WHERE " & KeyClause(ChartKeys()), ChartKeys())
            If dt.Rows.Count = 0 Then Exit Sub
            udtMeas = CType(RecordToStructure(dt.Rows(0), udtMeas, Nothing), Measures)
            udtNotes = CType(RecordToStructure(dt.Rows(0), udtNotes, sNoteSettings), NewNotes)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the chart of gsFirstName gsLastName and its photo files; it leaves the list at once.
    ''' </summary>
    Friend Sub DeleteMeasurementRecord()
        Try
            ExecuteSQL(gsChartsData, "DELETE FROM Charts WHERE " & KeyClause(ChartKeys()), ChartKeys())
            LoadChartListBox()
            For i As Integer = 1 To 3
                Dim sFile As String = gsSystemPath & "\Charts\Photos\" & gsLastName & "_" & gsFirstName & "_Photo" & i & ".png"
                If File.Exists(sFile) AndAlso Not FileInUse(sFile) Then File.Delete(sFile)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets udtMeas.Photo1 … Photo3 to the chart's photo files (sKey = "Last_First") that are in
    ''' Charts\Photos, and clears the ones that are not. A photo picked (gbUpdateMeasPhoto) before a
    ''' new chart had its names was stored under the names current then: it moves to the chart's name.
    ''' </summary>
    Friend Sub CheckForMeasurementPhotos(ByVal sKey As String)
        Dim sPath As String = gsSystemPath & "\Charts\Photos\"
        Dim sNames() As String = {udtMeas.Photo1, udtMeas.Photo2, udtMeas.Photo3}
        For i As Integer = 1 To 3
            Dim sName As String = sKey & "_Photo" & i & ".png"
            If gbUpdateMeasPhoto(i) AndAlso Not String.IsNullOrEmpty(sNames(i - 1)) AndAlso sNames(i - 1) <> sName AndAlso File.Exists(sPath & sNames(i - 1)) Then
                If File.Exists(sPath & sName) Then File.Delete(sPath & sName)
                File.Move(sPath & sNames(i - 1), sPath & sName)
            End If
            sNames(i - 1) = If(File.Exists(sPath & sName), sName, String.Empty)
        Next
        udtMeas.Photo1 = sNames(0)
        udtMeas.Photo2 = sNames(1)
        udtMeas.Photo3 = sNames(2)
    End Sub

    ''' <summary>
    ''' Gives the ten custom measurement captions their saved default text.
    ''' </summary>
    Friend Sub SetDefaultMeasurementLabels()
        With udtOptionalChart
            Dim sDefaults() As String = {.DMeasText1, .DMeasText2, .DMeasText3, .DMeasText4, .DMeasText5, .DMeasText6, .DMeasText7, .DMeasText8, .DMeasText9, .DMeasText10}
            Dim lbls() As Control = {frmMeasure.lblMeas1, frmMeasure.lblMeas2, frmMeasure.lblMeas3, frmMeasure.lblMeas4, frmMeasure.lblMeas5,
                                     frmMeasure.lblMeas6, frmMeasure.lblMeas7, frmMeasure.lblMeas8, frmMeasure.lblMeas9, frmMeasure.lblMeas10}
            For i As Integer = 0 To 9
                If Not String.IsNullOrEmpty(sDefaults(i)) Then lbls(i).Text = sDefaults(i)
            Next
        End With
    End Sub

End Module
