Option Explicit On

Imports System.IO

''' <summary>
''' The records of the charts database that the designer, save and catalog screens keep:
''' a saved style is one row in each of StyleOptions (udtStyle), StyleText (udtStyleText) and
''' StyleSettings (udtSetting), keyed by StyleName and GarmentType (giGarmentType), with the
''' StyleOptions column Active holding udtStyle.StyleActive. Fit defaults (udtDefault) and design
''' defaults (udtSetting) are rows of FitDefaults and Defaults per garment type; Temp = 1 marks the
''' working copy the screens keep, Temp = 0 the user's saved defaults. Layouts are 005's rows.
''' </summary>
Module modStyleRecordsDB

    'NewStyle fields held in the key columns of StyleOptions, not in columns of their own
    Private ReadOnly sStyleKeyFields() As String = {"StyleName", "GarmentType", "StyleActive"}

#Region "Styles"

    Private Function StyleKeys() As Dictionary(Of String, Object)
        Return Params("StyleName", udtStyle.StyleName, "GarmentType", giGarmentType)
    End Function

    ''' <summary>
    ''' True when a style of the current name and garment type is saved.
    ''' </summary>
    Friend Function CheckForStyleRecord() As Boolean
        Try
            Return SelectRows(gsChartsData, "SELECT StyleName FROM StyleOptions WHERE " & KeyClause(StyleKeys()), StyleKeys()).Rows.Count > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

    Private Function StyleOptionValues() As Dictionary(Of String, Object)
        Dim oValues As Dictionary(Of String, Object) = KeyedValues(udtStyle)
        oValues("Active") = udtStyle.StyleActive
        Return oValues
    End Function

    Private Function KeyedValues(ByVal udt As Object) As Dictionary(Of String, Object)
        Dim oValues As Dictionary(Of String, Object) = RecordValues(udt, sStyleKeyFields)
        oValues("StyleName") = If(udtStyle.StyleName, "")
        oValues("GarmentType") = giGarmentType
        Return oValues
    End Function

    ''' <summary>
    ''' Saves the current style as a new record (a new style is active).
    ''' </summary>
    Friend Sub SaveStyleRecord()
        Try
            udtStyle.StyleActive = True
            udtStyle.DateEntered = Now.ToShortDateString
            InsertRecord(gsChartsData, "StyleOptions", StyleOptionValues())
            InsertRecord(gsChartsData, "StyleText", KeyedValues(udtStyleText))
            InsertRecord(gsChartsData, "StyleSettings", KeyedValues(udtSetting))
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the current style over its saved record.
    ''' </summary>
    Friend Sub UpdateStyleRecord()
        Try
            UpdateRecord(gsChartsData, "StyleOptions", StyleOptionValues(), StyleKeys())
            UpdateRecord(gsChartsData, "StyleText", KeyedValues(udtStyleText), StyleKeys())
            UpdateRecord(gsChartsData, "StyleSettings", KeyedValues(udtSetting), StyleKeys())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the saved style udtStyle.StyleName of garment type giGarmentType into udtStyle,
    ''' udtStyleText and udtSetting.
    ''' </summary>
    Friend Sub LoadStyleRecord()
        LoadStyleRows(gsChartsData)
    End Sub

    ''' <summary>
    ''' Loads the wild style udtStyle.StyleName of garment type giGarmentType from the wild styles
    ''' database (the same three tables) and marks it as a wild style.
    ''' </summary>
    Friend Sub LoadWildStylesRecord()
        LoadStyleRows(gsStylesData)
        udtStyle.WildStyle = True
    End Sub

    Private Sub LoadStyleRows(ByVal sConnection As String)
        Dim dt As DataTable
        Try
            dt = SelectRows(sConnection, "SELECT * FROM StyleOptions WHERE " & KeyClause(StyleKeys()), StyleKeys())
            If dt.Rows.Count = 0 Then Exit Sub
            udtStyle = CType(RecordToStructure(dt.Rows(0), udtStyle, sStyleKeyFields), NewStyle)
            If dt.Columns.Contains("Active") AndAlso Not IsDBNull(dt.Rows(0).Item("Active")) Then udtStyle.StyleActive = CBool(dt.Rows(0).Item("Active"))

            dt = SelectRows(sConnection, "SELECT * FROM StyleText WHERE " & KeyClause(StyleKeys()), StyleKeys())
            If dt.Rows.Count > 0 Then udtStyleText = CType(RecordToStructure(dt.Rows(0), udtStyleText, sStyleKeyFields), NewStyleText)

            dt = SelectRows(sConnection, "SELECT * FROM StyleSettings WHERE " & KeyClause(StyleKeys()), StyleKeys())
            If dt.Rows.Count > 0 Then udtSetting = CType(RecordToStructure(dt.Rows(0), udtSetting, sStyleKeyFields), NewStyleSetting)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current style's rows.
    ''' </summary>
    Friend Sub DeleteStyleRecord()
        Try
            For Each sTable As String In {"StyleOptions", "StyleText", "StyleSettings"}
                ExecuteSQL(gsChartsData, "DELETE FROM " & sTable & " WHERE " & KeyClause(StyleKeys()), StyleKeys())
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the style list of the screen shown (lstStyles: the save or the style name screen) with the
    ''' saved styles of the current garment type, in name order.
    ''' </summary>
    Friend Sub LoadStyleNameListBox()
        Try
            lstStyles.Items.Clear()
            Dim dt As DataTable = SelectRows(gsChartsData, "SELECT StyleName FROM StyleOptions WHERE GarmentType = @GarmentType ORDER BY StyleName",
                                             Params("GarmentType", giGarmentType))
            For Each r As DataRow In dt.Rows
                lstStyles.Items.Add(CStr(r.Item("StyleName")))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The name of the style saved last (Config.SELastSavedFile1), which the catalog opens first.
    ''' </summary>
    Friend Function GetSELastSavedFile() As String
        Try
            Dim r As DataRow = FirstRow("Config")
            If r IsNot Nothing AndAlso r.Table.Columns.Contains("SELastSavedFile1") AndAlso Not IsDBNull(r.Item("SELastSavedFile1")) Then Return CStr(r.Item("SELastSavedFile1"))
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
        Return String.Empty
    End Function

    Friend Sub UpdateSELastSavedFile(ByVal sStyleName As String)
        Try
            ExecuteSQL(gsChartsData, "UPDATE Config SET SELastSavedFile1 = @SELastSavedFile1 WHERE ID = 0", Params("SELastSavedFile1", sStyleName))
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Puts a pattern file first in the yardage calculator's recent files (YCRecentFiles row 0,
    ''' Recent1 … Recent20), so that 005 offers it; a file already in the list moves to the top.
    ''' </summary>
    Friend Sub WriteYCRecentFiles(ByVal sFileName As String)
        Dim lst As New List(Of String)
        Dim oValues As New Dictionary(Of String, Object)
        Try
            Dim dt As DataTable = SelectRows(gsChartsData, "SELECT * FROM YCRecentFiles WHERE ID = 0", Nothing)
            If dt.Rows.Count = 0 Then Exit Sub
            For i As Integer = 1 To 20
                Dim v As Object = dt.Rows(0).Item("Recent" & i)
                If Not IsDBNull(v) AndAlso CStr(v) <> String.Empty AndAlso CStr(v) <> sFileName Then lst.Add(CStr(v))
            Next
            lst.Insert(0, sFileName)
            For i As Integer = 1 To 20
                oValues("Recent" & i) = If(i <= lst.Count, lst(i - 1), "")
            Next
            UpdateRecord(gsChartsData, "YCRecentFiles", oValues, Params("ID", 0))
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region

#Region "Fit and design defaults"

    Private Function DefaultsKeys(ByVal iGarmentType As Integer, ByVal bTemp As Boolean) As Dictionary(Of String, Object)
        Return Params("GarmentType", iGarmentType, "Temp", If(bTemp, 1, 0))
    End Function

    Private Function HasRecord(ByVal sTable As String, ByVal iGarmentType As Integer, ByVal bTemp As Boolean) As Boolean
        Try
            Dim oKeys = DefaultsKeys(iGarmentType, bTemp)
            Return SelectRows(gsChartsData, "SELECT GarmentType FROM " & sTable & " WHERE " & KeyClause(oKeys), oKeys).Rows.Count > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

    Private Sub DeleteRecord(ByVal sTable As String, ByVal iGarmentType As Integer, ByVal bTemp As Boolean)
        Try
            Dim oKeys = DefaultsKeys(iGarmentType, bTemp)
            ExecuteSQL(gsChartsData, "DELETE FROM " & sTable & " WHERE " & KeyClause(oKeys), oKeys)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The user's record of sTable for the garment type, else its working copy, or Nothing.
    ''' </summary>
    Private Function DefaultsRow(ByVal sTable As String, ByVal iGarmentType As Integer) As DataRow
        For Each bTemp As Boolean In {False, True}
            Dim oKeys = DefaultsKeys(iGarmentType, bTemp)
            Dim dt As DataTable = SelectRows(gsChartsData, "SELECT * FROM " & sTable & " WHERE " & KeyClause(oKeys), oKeys)
            If dt.Rows.Count > 0 Then Return dt.Rows(0)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Loads the fit defaults of a garment type into udtDefault (the user's record, else the working
    ''' copy, else the factory fit defaults from the measurements).
    ''' </summary>
    Friend Sub LoadFitDefaultsRecord(ByVal iGarmentType As Integer)
        Try
            Dim r As DataRow = DefaultsRow("FitDefaults", iGarmentType)
            If r Is Nothing Then
                LoadFactoryFitDefaultSettings()
            Else
                udtDefault = CType(RecordToStructure(r, udtDefault, Nothing), NewDefaultSettings)
            End If
            udtDefault.GarmentType = iGarmentType
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the design defaults of a garment type into udtSetting (the user's record, else the
    ''' working copy, else the factory design settings).
    ''' </summary>
    Friend Sub LoadDesignDefaultsRecord(ByVal iGarmentType As Integer)
        Try
            Dim r As DataRow = DefaultsRow("Defaults", iGarmentType)
            If r Is Nothing Then
                LoadFactoryDesignDefaultSettings()
            Else
                udtSetting = CType(RecordToStructure(r, udtSetting, Nothing), NewStyleSetting)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The shell is drafted from the current fit defaults.
    ''' </summary>
    Friend Sub LoadShellDefaultsRecord()
        LoadShellDefaultSettings()
    End Sub

    Friend Function CheckforFitDefaultsRecord() As Boolean
        Return HasRecord("FitDefaults", giGarmentType, False)
    End Function

    Friend Function CheckforDesignDefaultsRecord() As Boolean
        Return HasRecord("Defaults", giGarmentType, False)
    End Function

    Friend Function CheckforTempDesignDefaultsRecord() As Boolean
        Return HasRecord("Defaults", giGarmentType, True)
    End Function

    Friend Function CheckforTempFitDefaultsRecord() As Boolean
        Return HasRecord("FitDefaults", giGarmentType, True)
    End Function

    Friend Sub DeleteDefaultsRecord()
        DeleteRecord("Defaults", giGarmentType, False)
    End Sub

    Friend Sub DeleteFitDefaultsRecord()
        DeleteRecord("FitDefaults", giGarmentType, False)
    End Sub

    Friend Sub DeleteTempDefaultsRecord()
        DeleteRecord("Defaults", giGarmentType, True)
    End Sub

    Friend Sub DeleteTempFitDefaultsRecord()
        DeleteRecord("FitDefaults", giGarmentType, True)
    End Sub

#End Region

#Region "Layouts"

    ''' <summary>
    ''' Loads layout udtLayout.LayoutName (written by the yardage calculator) into udtLayout.
    ''' </summary>
    Friend Sub LoadLayoutsRecord()
        Try
            Dim dt As DataTable = SelectRows(gsChartsData, "SELECT * FROM Layouts WHERE LayoutName = @LayoutName", Params("LayoutName", udtLayout.LayoutName))
            If dt.Rows.Count = 0 Then Exit Sub
            Dim r As DataRow = dt.Rows(0)
            With udtLayout
                If Not IsDBNull(r.Item("Length")) Then .FLength = CDbl(r.Item("Length"))
                If Not IsDBNull(r.Item("Width")) Then .FWidth = CDbl(r.Item("Width"))
                If Not IsDBNull(r.Item("TopSelvage")) Then .TopSelvage = CDbl(r.Item("TopSelvage"))
                If Not IsDBNull(r.Item("BottomSelvage")) Then .BottomSelvage = CDbl(r.Item("BottomSelvage"))
                If Not IsDBNull(r.Item("iSpreadType")) Then .SpreadType = CInt(r.Item("iSpreadType"))
                If Not IsDBNull(r.Item("sSpreadType")) Then .sSpread = CStr(r.Item("sSpreadType"))
                If Not IsDBNull(r.Item("Fabric")) Then .FabricDesc = CStr(r.Item("Fabric"))
                If Not IsDBNull(r.Item("Swatch")) Then .Swatch = CStr(r.Item("Swatch"))
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Function CheckForLayoutRecord() As Boolean
        Try
            Return SelectRows(gsChartsData, "SELECT LayoutName FROM Layouts WHERE LayoutName = @LayoutName", Params("LayoutName", udtLayout.LayoutName)).Rows.Count > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

    Private Function LayoutValues() As Dictionary(Of String, Object)
        With udtLayout
            Return Params("StyleName", udtStyle.StyleName, "GarmentType", giGarmentType, "LayoutName", .LayoutName, "Length", .FLength,
                          "Width", .FWidth, "TopSelvage", .TopSelvage, "BottomSelvage", .BottomSelvage, "iSpreadType", .SpreadType,
                          "sSpreadType", .sSpread, "Fabric", .FabricDesc, "Swatch", .Swatch)
        End With
    End Function

    Friend Sub SaveLayoutRecord()
        Try
            InsertRecord(gsChartsData, "Layouts", LayoutValues())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub UpdateLayoutRecord()
        Try
            UpdateRecord(gsChartsData, "Layouts", LayoutValues(), Params("LayoutName", udtLayout.LayoutName))
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Function StyleLayouts() As DataTable
        Return SelectRows(gsChartsData, "SELECT LayoutName FROM Layouts WHERE StyleName = @StyleName AND GarmentType = @GarmentType ORDER BY LayoutName",
                          Params("StyleName", udtStyle.StyleName, "GarmentType", giGarmentType))
    End Function

    ''' <summary>
    ''' Fills the catalog's layout list with the current style's layouts.
    ''' </summary>
    Friend Sub FillLayoutsCombo()
        Try
            cmbLayouts.Properties.Items.Clear()
            For Each r As DataRow In StyleLayouts().Rows
                cmbLayouts.Properties.Items.Add(CStr(r.Item("LayoutName")))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' udtLayout.LayoutCount = the number of the current style's layouts.
    ''' </summary>
    Friend Sub GetLayoutRecordCount()
        Try
            udtLayout.LayoutCount = StyleLayouts().Rows.Count
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' udtLayout.Layouts(0 …) = the names of the current style's layouts (the array is sized by the caller).
    ''' </summary>
    Friend Sub GetLayoutNames()
        Try
            Dim dt As DataTable = StyleLayouts()
            For i As Integer = 0 To Math.Min(dt.Rows.Count, udtLayout.Layouts.Length) - 1
                udtLayout.Layouts(i) = CStr(dt.Rows(i).Item("LayoutName"))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region

End Module
