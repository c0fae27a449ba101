Option Explicit On

Imports System.IO
Imports System.Reflection

''' <summary>
''' The program's connection strings and its settings: LoadSettings reads the Settings and Config
''' rows (ID = 0) of the charts database into udtGlobal, udtPrint, udtText, udtNotes and
''' udtReminders; UpdateSettings and UpdateConfigSettings write them back. A column missing from
''' the database or holding Null leaves the field at the value it had.
''' </summary>
Module modSettings

    ''' <summary>
    ''' Skin names shown in the settings screen and the skin each one stands for.
    ''' </summary>
    Private ReadOnly sSkinDisplay() As String = {"Metropolis", "Win 7 Classic", "Mac Skin", "Stitches", "Black", "Blue", "Gray", "Silver",
        "Pink", "Springtime", "Summertime", "Valentine", "Halloween", "Christmas"}
    Private ReadOnly sSkinNames() As String = {"Metropolis", "Seven Classic", "McSkin", "Stardust", "Office 2007 Black", "Office 2007 Blue",
        "DevExpress Style", "Office 2007 Silver", "Lilian", "Springtime", "Summer 2008", "Valentine", "Pumpkin", "Xmas 2008 Blue"}

    ''' <summary>
    ''' Builds the connection string of every database the program opens; all live in
    ''' gsSystemPath\Databases and share the edition's password. Sets the data folders that the
    ''' guide sheets, symbol libraries and temporary images are read from.
    ''' </summary>
    Friend Sub GetDataSources()
        Dim sPassword As String = ""
        Dim lTriggerCode As Integer = 0
        Dim sFolder As String = gsSystemPath & "\Databases\"

        GetCodes(sPassword, lTriggerCode)

        gsChartsData = "Data Source=" & sFolder & udtGlobal.Program & "Charts.sdf;Password=" & sPassword & ";"
        gsPhotosData = "Data Source=" & sFolder & "PM8Photos.sdf;Password=" & sPassword & ";"
        gsStylesData = "Data Source=" & sFolder & "PM8Styles.sdf;Password=" & sPassword & ";"
        gsDesignerData = "Data Source=" & sFolder & "PM8Designer.sdf;Password=" & sPassword & ";"
        gsLanguageData = "Data Source=" & sFolder & "PM8Language.sdf;Password=" & sPassword & ";"

        gsDrawingsPath = gsSystemPath & "\Drawings\"
        With udtImagePath
            .GuideSheets = gsSystemPath & "\Drawings\GuideSheets\"
            .GuideSteps = gsSystemPath & "\Drawings\GuideSheets\Steps\"
            .ChartPhotos = gsSystemPath & "\Charts\Photos\"
            .WildStyle = gsSystemPath & "\Drawings\WildStyles\"
            .Layouts = gsSystemPath & "\Layouts\Images\"
            .Temp = gsSystemPath & "\Contents\Images\"
        End With
    End Sub

    ''' <summary>
    ''' Where each setting is kept: "Column=Field" where the column of the Settings or Config row has
    ''' a name of its own, else the field's name, which is also the column's.
    ''' </summary>
    Private ReadOnly sGlobalFields() As String = {"Units=iUnits", "Skin=SkinName", "Language", "UnGroup=UngroupOnOpenFlag", "Rotate=RotateFlag",
        "ShowSuperTips", "LastSavePath", "LastOpenPath", "OpenStyleName", "OpenPE", "OpenYC", "IsLayout", "Upgraded", "PrintSquare",
        "InterfaceStyle", "ShowSloper", "ShowAllCharts", "ShowAllStyles", "OpenFitDefaults=OpenFitDefaultsFlag", "OptionalData=OptionalDataFlag",
        "LastSavedGarmentType", "BackUpPath", "OpenExpand", "SaveExpand", "HomeNavExpand", "LabelDefaults", "MeasLabelDefaults", "TouchMode",
        "UpdateCollections", "NumCollections", "UserName=Name", "Telephone", "Email"}
    Private ReadOnly sPrintFields() As String = {"AllToBlack", "PrintMarks", "PrintMarkStyle", "LineWidth", "PrintScale"}
    Private ReadOnly sTextFields() As String = {"FontName", "TextHeight", "PrintText"}
    Private ReadOnly sNotesFields() As String = {"CustomNotes", "NoteText1", "NoteText2", "NoteText3", "NoteText4", "NoteText5", "NoteText6",
        "NoteText7", "NoteText8", "NoteText9", "NoteText10"}
    Private ReadOnly sWindowFields() As String = {"WindowState", "LaunchInstance"}
    Private ReadOnly sReminderFields() As String = {"SaveFiles", "ReviewSummary", "PrintNoSeams", "ReviewGuideSheet", "AddNotes", "PrintMarks",
        "CheckUpdate", "PrintPDF", "SetFitDefaults", "TakeMeas", "NewCollections", "Reminder1=RemOn1", "Reminder2=RemOn2", "Reminder3=RemOn3",
        "Reminder4=RemOn4", "Reminder5=RemOn5", "RemShow1", "RemShow2", "RemShow3", "RemShow4", "RemShow5", "RemText1", "RemText2", "RemText3",
        "RemText4", "RemText5"}
    Private ReadOnly sOptionalChartFields() As String = {"DMeasText1", "DMeasText2", "DMeasText3", "DMeasText4", "DMeasText5", "DMeasText6",
        "DMeasText7", "DMeasText8", "DMeasText9", "DMeasText10"}

    ''' <summary>
    ''' The field of udt an entry of those lists names.
    ''' </summary>
    Private Function SettingField(ByVal udt As ValueType, ByVal sEntry As String) As FieldInfo
        Return udt.GetType().GetField(sEntry.Substring(sEntry.IndexOf("="c) + 1), BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
    End Function

    ''' <summary>
    ''' The column an entry of those lists names.
    ''' </summary>
    Private Function SettingColumn(ByVal sEntry As String) As String
        Return sEntry.Split("="c)(0)
    End Function

    ''' <summary>
    ''' Copies the listed columns of r into the fields of udt (see ReadValue and ReadBoolean) and
    ''' returns the filled structure.
    ''' </summary>
    Private Function ReadFields(ByVal r As DataRow, ByVal udt As ValueType, ByVal sFields() As String) As ValueType
        For Each sEntry As String In sFields
            Dim f As FieldInfo = SettingField(udt, sEntry)
            If f.FieldType Is GetType(Boolean) Then
                f.SetValue(udt, ReadBoolean(r, SettingColumn(sEntry), CBool(f.GetValue(udt))))
            Else
                f.SetValue(udt, Convert.ChangeType(ReadValue(r, SettingColumn(sEntry), f.GetValue(udt)), f.FieldType))
            End If
        Next
        Return udt
    End Function

    ''' <summary>
    ''' Puts the listed fields of udt into oValues under their columns.
    ''' </summary>
    Private Sub WriteFields(ByVal udt As ValueType, ByVal sFields() As String, ByVal oValues As Dictionary(Of String, Object))
        For Each sEntry As String In sFields
            oValues(SettingColumn(sEntry)) = SettingField(udt, sEntry).GetValue(udt)
        Next
    End Sub

    ''' <summary>
    ''' The value of column sColumn of the row, or oDefault when the table has no such column or the
    ''' value is Null.
    ''' </summary>
    Private Function ReadValue(ByVal r As DataRow, ByVal sColumn As String, ByVal oDefault As Object) As Object
        If Not r.Table.Columns.Contains(sColumn) Then Return oDefault
        If DBNull.Value.Equals(r.Item(sColumn)) Then Return oDefault
        Return r.Item(sColumn)
    End Function

    ''' <summary>
    ''' Reads a Boolean written either as a bit or as the text "True"/"False".
    ''' </summary>
    Private Function ReadBoolean(ByVal r As DataRow, ByVal sColumn As String, ByVal bDefault As Boolean) As Boolean
        Dim oValue As Object = ReadValue(r, sColumn, bDefault)
        If TypeOf oValue Is String Then
            Dim bValue As Boolean
            If Boolean.TryParse(CStr(oValue), bValue) Then Return bValue
            Return Val(oValue) <> 0
        End If
        Return CBool(oValue)
    End Function

    ''' <summary>
    ''' The first row of a table of the charts database, or Nothing when it has none.
    ''' </summary>
    Friend Function FirstRow(ByVal sTable As String) As DataRow
        Dim dt As DataTable = SelectRows(gsChartsData, "SELECT * FROM " & sTable & " WHERE ID = 0", Nothing)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Reads the program settings (Settings row) and the window and reminder settings (Config
    ''' row), then sets the units and the screen size from them.
    ''' </summary>
    Friend Sub LoadSettings()
        Dim r As DataRow

        With udtGlobal
            If .LastOpenPath = String.Empty Then .LastOpenPath = gsSystemPath & "\Patterns"
            If .LastSavePath = String.Empty Then .LastSavePath = gsSystemPath & "\Patterns"
            If .SkinName = String.Empty Then .SkinName = "Metropolis"
        End With
        With udtText
            If .TextHeight = 0 Then .TextHeight = 0.25
            If .FontName = String.Empty Then .FontName = "Arial"
            If .TextColor.IsEmpty Then .TextColor = Color.Black
        End With
        If udtPrint.LineWidth = 0 Then udtPrint.LineWidth = 1

        Try
            If gsChartsData <> String.Empty Then
                r = FirstRow("Settings")
                If r IsNot Nothing Then
                    udtGlobal = CType(ReadFields(r, udtGlobal, sGlobalFields), NewGlobalSetting)
                    udtPrint = CType(ReadFields(r, udtPrint, sPrintFields), NewPrintSettings)
                    udtText = CType(ReadFields(r, udtText, sTextFields), NewTextSetting)
                    udtNotes = CType(ReadFields(r, udtNotes, sNotesFields), NewNotes)
                End If

                r = FirstRow("Config")
                If r IsNot Nothing Then
                    udtGlobal = CType(ReadFields(r, udtGlobal, sWindowFields), NewGlobalSetting)
                    With udtGlobal
                        .formMainPt = New Point(CInt(ReadValue(r, "formMainX", .formMainPt.X)), CInt(ReadValue(r, "formMainY", .formMainPt.Y)))
                        .formMainSize = New Size(CInt(ReadValue(r, "formMainWidth", .formMainSize.Width)), CInt(ReadValue(r, "formMainHeight", .formMainSize.Height)))
                        .formHelpPt = New Point(CInt(ReadValue(r, "formHelpX", .formHelpPt.X)), CInt(ReadValue(r, "formHelpY", .formHelpPt.Y)))
                        .formHelpSize = New Size(CInt(ReadValue(r, "formHelpWidth", .formHelpSize.Width)), CInt(ReadValue(r, "formHelpHeight", .formHelpSize.Height)))
                    End With
                    udtReminders = CType(ReadFields(r, udtReminders, sReminderFields), NewReminders)
                    udtOptionalChart = CType(ReadFields(r, udtOptionalChart, sOptionalChartFields), NewOptionalChart)
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

        SetUnits()

        With udtDisplay
            .Width = Screen.PrimaryScreen.Bounds.Width
            .Height = Screen.PrimaryScreen.Bounds.Height
        End With
    End Sub

    ''' <summary>
    ''' The unit fields that follow from udtGlobal.iUnits: 1 centimetres (2.54 to the inch), else inches.
    ''' </summary>
    Private Sub SetUnits()
        With udtGlobal
            If .iUnits = 1 Then
                .dUnits = 2.54
                .RoundUnits = 1
                .sUnits = "Centimeters"
                .sUnitsAbr = "cm"
                .sYdUnits = "m"
            Else
                .dUnits = 1
                .RoundUnits = 3
                .sUnits = "Inches"
                .sUnitsAbr = "in"
                .sYdUnits = "yds"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the program settings back into the Settings row.
    ''' </summary>
    Friend Sub UpdateSettings()
        Dim oValues As New Dictionary(Of String, Object)

        Try
            SetUnits()
            WriteFields(udtGlobal, sGlobalFields, oValues)
            WriteFields(udtPrint, sPrintFields, oValues)
            WriteFields(udtText, sTextFields, oValues)
            WriteFields(udtNotes, sNotesFields, oValues)
            UpdateRecord(gsChartsData, "Settings", oValues, Params("ID", 0))
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the window state, main and help window places, the first-launch flag and the
    ''' reminders back into the Config row.
    ''' </summary>
    Friend Sub UpdateConfigSettings()
        Dim oValues As New Dictionary(Of String, Object)

        Try
            WriteFields(udtGlobal, sWindowFields, oValues)
            With udtGlobal
                oValues("formMainX") = .formMainPt.X
                oValues("formMainY") = .formMainPt.Y
                oValues("formMainWidth") = .formMainSize.Width
                oValues("formMainHeight") = .formMainSize.Height
                oValues("formHelpX") = .formHelpPt.X
                oValues("formHelpY") = .formHelpPt.Y
                oValues("formHelpWidth") = .formHelpSize.Width
                oValues("formHelpHeight") = .formHelpSize.Height
            End With
            WriteFields(udtReminders, sReminderFields, oValues)
            WriteFields(udtOptionalChart, sOptionalChartFields, oValues)
            UpdateRecord(gsChartsData, "Config", oValues, Params("ID", 0))
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the charts and photos databases into the backup folder (udtGlobal.BackUpPath, or
    ''' BackUp beside the program), each under its own name.
    ''' </summary>
    Friend Sub AutoBackupFiles()
        Dim sBackUp As String = udtGlobal.BackUpPath
        Dim sSource As String

        Try
            If sBackUp = String.Empty OrElse Not Directory.Exists(sBackUp) Then sBackUp = gsSystemPath & "\BackUp"
            If Not Directory.Exists(sBackUp) Then Directory.CreateDirectory(sBackUp)

            For Each sName As String In {udtGlobal.Program & "Charts.sdf", "PM8Photos.sdf"}
                sSource = gsSystemPath & "\Databases\" & sName
                If File.Exists(sSource) Then File.Copy(sSource, Path.Combine(sBackUp, sName), True)
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The settings screen's name for a skin (the skin's own name when it has none).
    ''' </summary>
    Friend Function SetSkinNameForDisplay(ByVal sSkinName As String) As String
        Dim i As Integer = Array.IndexOf(sSkinNames, sSkinName)
        If i < 0 Then Return sSkinName
        Return sSkinDisplay(i)
    End Function

    ''' <summary>
    ''' The skin named by the settings screen's text (the text itself when it names none).
    ''' </summary>
    Friend Function GetSkinNameFromDisplay(ByVal sDisplay As String) As String
        Dim i As Integer = Array.IndexOf(sSkinDisplay, sDisplay)
        If i < 0 Then Return sDisplay
        Return sSkinNames(i)
    End Function

    ''' <summary>
    ''' On the first licensed launch: hides the program's data folders (Databases, Contents,
    ''' Drawings) so that they are not moved or deleted by hand.
    ''' </summary>
    Friend Sub SetHiddenFolders()
        Dim dir As DirectoryInfo

        Try
            For Each sName As String In {"Databases", "Contents", "Drawings"}
                dir = New DirectoryInfo(gsSystemPath & "\" & sName)
                If dir.Exists Then dir.Attributes = dir.Attributes Or FileAttributes.Hidden
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

End Module
