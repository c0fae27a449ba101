Option Explicit On

Imports System.Data.SqlServerCe
Imports System.IO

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
    Private Function FirstRow(ByVal sTable As String) As DataRow
        Dim dt As New DataTable
        Using oCn As New SqlCeConnection(gsChartsData)
            Dim oDa As New SqlCeDataAdapter("SELECT * FROM " & sTable & " WHERE ID = 0", oCn)
            oDa.Fill(dt)
        End Using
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
                    With udtGlobal
                        .iUnits = CInt(ReadValue(r, "Units", .iUnits))
                        .SkinName = CStr(ReadValue(r, "Skin", .SkinName))
                        .Language = CStr(ReadValue(r, "Language", .Language))
                        .UngroupOnOpenFlag = ReadBoolean(r, "UnGroup", .UngroupOnOpenFlag)
                        .RotateFlag = ReadBoolean(r, "Rotate", .RotateFlag)
                        .ShowSuperTips = ReadBoolean(r, "ShowSuperTips", .ShowSuperTips)
                        .LastSavePath = CStr(ReadValue(r, "LastSavePath", .LastSavePath))
                        .LastOpenPath = CStr(ReadValue(r, "LastOpenPath", .LastOpenPath))
                        .OpenStyleName = CStr(ReadValue(r, "OpenStyleName", .OpenStyleName))
                        .OpenPE = ReadBoolean(r, "OpenPE", .OpenPE)
                        .OpenYC = ReadBoolean(r, "OpenYC", .OpenYC)
                        .IsLayout = ReadBoolean(r, "IsLayout", .IsLayout)
                        .Upgraded = ReadBoolean(r, "Upgraded", .Upgraded)
                        .PrintSquare = ReadBoolean(r, "PrintSquare", .PrintSquare)
                        .InterfaceStyle = CInt(ReadValue(r, "InterfaceStyle", .InterfaceStyle))
                        .ShowSloper = ReadBoolean(r, "ShowSloper", .ShowSloper)
                        .ShowAllCharts = ReadBoolean(r, "ShowAllCharts", .ShowAllCharts)
                        .ShowAllStyles = ReadBoolean(r, "ShowAllStyles", .ShowAllStyles)
                        .OpenFitDefaultsFlag = ReadBoolean(r, "OpenFitDefaults", .OpenFitDefaultsFlag)
                        .OptionalDataFlag = ReadBoolean(r, "OptionalData", .OptionalDataFlag)
                        .LastSavedGarmentType = CInt(ReadValue(r, "LastSavedGarmentType", .LastSavedGarmentType))
                        .BackUpPath = CStr(ReadValue(r, "BackUpPath", .BackUpPath))
                        .OpenExpand = ReadBoolean(r, "OpenExpand", .OpenExpand)
                        .SaveExpand = ReadBoolean(r, "SaveExpand", .SaveExpand)
                        .HomeNavExpand = ReadBoolean(r, "HomeNavExpand", .HomeNavExpand)
                        .LabelDefaults = ReadBoolean(r, "LabelDefaults", .LabelDefaults)
                        .MeasLabelDefaults = ReadBoolean(r, "MeasLabelDefaults", .MeasLabelDefaults)
                        .TouchMode = ReadBoolean(r, "TouchMode", .TouchMode)
                        .UpdateCollections = ReadBoolean(r, "UpdateCollections", .UpdateCollections)
                        .NumCollections = CInt(ReadValue(r, "NumCollections", .NumCollections))
                        .Name = CStr(ReadValue(r, "UserName", .Name))
                        .Telephone = CStr(ReadValue(r, "Telephone", .Telephone))
                        .Email = CStr(ReadValue(r, "Email", .Email))
                    End With
                    With udtPrint
                        .AllToBlack = ReadBoolean(r, "AllToBlack", .AllToBlack)
                        .PrintMarks = ReadBoolean(r, "PrintMarks", .PrintMarks)
                        .PrintMarkStyle = CShort(ReadValue(r, "PrintMarkStyle", .PrintMarkStyle))
                        .LineWidth = CInt(ReadValue(r, "LineWidth", .LineWidth))
                        .PrintScale = CInt(ReadValue(r, "PrintScale", .PrintScale))
                    End With
                    With udtText
                        .FontName = CStr(ReadValue(r, "FontName", .FontName))
                        .TextHeight = CDbl(ReadValue(r, "TextHeight", .TextHeight))
                        .PrintText = ReadBoolean(r, "PrintText", .PrintText)
                    End With
                    With udtNotes
                        .CustomNotes = ReadBoolean(r, "CustomNotes", .CustomNotes)
                        .NoteText1 = CStr(ReadValue(r, "NoteText1", .NoteText1))
                        .NoteText2 = CStr(ReadValue(r, "NoteText2", .NoteText2))
                        .NoteText3 = CStr(ReadValue(r, "NoteText3", .NoteText3))
                        .NoteText4 = CStr(ReadValue(r, "NoteText4", .NoteText4))
                        .NoteText5 = CStr(ReadValue(r, "NoteText5", .NoteText5))
                        .NoteText6 = CStr(ReadValue(r, "NoteText6", .NoteText6))
                        .NoteText7 = CStr(ReadValue(r, "NoteText7", .NoteText7))
                        .NoteText8 = CStr(ReadValue(r, "NoteText8", .NoteText8))
                        .NoteText9 = CStr(ReadValue(r, "NoteText9", .NoteText9))
                        .NoteText10 = CStr(ReadValue(r, "NoteText10", .NoteText10))
                    End With
                End If

                r = FirstRow("Config")
                If r IsNot Nothing Then
                    With udtGlobal
                        .WindowState = CInt(ReadValue(r, "WindowState", .WindowState))
                        .LaunchInstance = ReadBoolean(r, "LaunchInstance", .LaunchInstance)
                        .formMainPt = New Point(CInt(ReadValue(r, "formMainX", .formMainPt.X)), CInt(ReadValue(r, "formMainY", .formMainPt.Y)))
                        .formMainSize = New Size(CInt(ReadValue(r, "formMainWidth", .formMainSize.Width)), CInt(ReadValue(r, "formMainHeight", .formMainSize.Height)))
                        .formHelpPt = New Point(CInt(ReadValue(r, "formHelpX", .formHelpPt.X)), CInt(ReadValue(r, "formHelpY", .formHelpPt.Y)))
                        .formHelpSize = New Size(CInt(ReadValue(r, "formHelpWidth", .formHelpSize.Width)), CInt(ReadValue(r, "formHelpHeight", .formHelpSize.Height)))
                    End With
                    With udtReminders
                        .SaveFiles = ReadBoolean(r, "SaveFiles", .SaveFiles)
                        .ReviewSummary = ReadBoolean(r, "ReviewSummary", .ReviewSummary)
                        .PrintNoSeams = ReadBoolean(r, "PrintNoSeams", .PrintNoSeams)
                        .ReviewGuideSheet = ReadBoolean(r, "ReviewGuideSheet", .ReviewGuideSheet)
                        .AddNotes = ReadBoolean(r, "AddNotes", .AddNotes)
                        .PrintMarks = ReadBoolean(r, "PrintMarks", .PrintMarks)
                        .CheckUpdate = ReadBoolean(r, "CheckUpdate", .CheckUpdate)
                        .PrintPDF = ReadBoolean(r, "PrintPDF", .PrintPDF)
                        .SetFitDefaults = ReadBoolean(r, "SetFitDefaults", .SetFitDefaults)
                        .TakeMeas = ReadBoolean(r, "TakeMeas", .TakeMeas)
                        .NewCollections = ReadBoolean(r, "NewCollections", .NewCollections)
                        .RemOn1 = ReadBoolean(r, "Reminder1", .RemOn1)
                        .RemOn2 = ReadBoolean(r, "Reminder2", .RemOn2)
                        .RemOn3 = ReadBoolean(r, "Reminder3", .RemOn3)
                        .RemOn4 = ReadBoolean(r, "Reminder4", .RemOn4)
                        .RemOn5 = ReadBoolean(r, "Reminder5", .RemOn5)
                        .RemShow1 = CInt(ReadValue(r, "RemShow1", .RemShow1))
                        .RemShow2 = CInt(ReadValue(r, "RemShow2", .RemShow2))
                        .RemShow3 = CInt(ReadValue(r, "RemShow3", .RemShow3))
                        .RemShow4 = CInt(ReadValue(r, "RemShow4", .RemShow4))
                        .RemShow5 = CInt(ReadValue(r, "RemShow5", .RemShow5))
                        .RemText1 = CStr(ReadValue(r, "RemText1", .RemText1))
                        .RemText2 = CStr(ReadValue(r, "RemText2", .RemText2))
                        .RemText3 = CStr(ReadValue(r, "RemText3", .RemText3))
                        .RemText4 = CStr(ReadValue(r, "RemText4", .RemText4))
                        .RemText5 = CStr(ReadValue(r, "RemText5", .RemText5))
                    End With
                    With udtOptionalChart
                        .DMeasText1 = CStr(ReadValue(r, "DMeasText1", .DMeasText1))
                        .DMeasText2 = CStr(ReadValue(r, "DMeasText2", .DMeasText2))
                        .DMeasText3 = CStr(ReadValue(r, "DMeasText3", .DMeasText3))
                        .DMeasText4 = CStr(ReadValue(r, "DMeasText4", .DMeasText4))
                        .DMeasText5 = CStr(ReadValue(r, "DMeasText5", .DMeasText5))
                        .DMeasText6 = CStr(ReadValue(r, "DMeasText6", .DMeasText6))
                        .DMeasText7 = CStr(ReadValue(r, "DMeasText7", .DMeasText7))
                        .DMeasText8 = CStr(ReadValue(r, "DMeasText8", .DMeasText8))
                        .DMeasText9 = CStr(ReadValue(r, "DMeasText9", .DMeasText9))
                        .DMeasText10 = CStr(ReadValue(r, "DMeasText10", .DMeasText10))
                    End With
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
    ''' Writes the values into the row ID = 0 of a table of the charts database (columns the table
    ''' has not got are left out).
    ''' </summary>
    Private Sub UpdateRow(ByVal sTable As String, ByVal oValues As Dictionary(Of String, Object))
        UpdateRecord(gsChartsData, sTable, oValues, Params("ID", 0))
    End Sub

    ''' <summary>
    ''' Writes the program settings back into the Settings row.
    ''' </summary>
    Friend Sub UpdateSettings()
        Dim oValues As New Dictionary(Of String, Object)

        Try
            SetUnits()
            With udtGlobal
                oValues("Units") = .iUnits
                oValues("Skin") = .SkinName
                oValues("Language") = .Language
                oValues("UnGroup") = .UngroupOnOpenFlag
                oValues("Rotate") = .RotateFlag
                oValues("ShowSuperTips") = .ShowSuperTips
                oValues("LastSavePath") = .LastSavePath
                oValues("LastOpenPath") = .LastOpenPath
                oValues("OpenStyleName") = .OpenStyleName
                oValues("OpenPE") = .OpenPE
                oValues("OpenYC") = .OpenYC
                oValues("IsLayout") = .IsLayout
                oValues("Upgraded") = .Upgraded
                oValues("PrintSquare") = .PrintSquare
                oValues("InterfaceStyle") = .InterfaceStyle
                oValues("ShowSloper") = .ShowSloper
                oValues("ShowAllCharts") = .ShowAllCharts
                oValues("ShowAllStyles") = .ShowAllStyles
                oValues("OpenFitDefaults") = .OpenFitDefaultsFlag
                oValues("OptionalData") = .OptionalDataFlag
                oValues("LastSavedGarmentType") = .LastSavedGarmentType
                oValues("BackUpPath") = .BackUpPath
                oValues("OpenExpand") = .OpenExpand
                oValues("SaveExpand") = .SaveExpand
                oValues("HomeNavExpand") = .HomeNavExpand
                oValues("LabelDefaults") = .LabelDefaults
                oValues("MeasLabelDefaults") = .MeasLabelDefaults
                oValues("TouchMode") = .TouchMode
                oValues("UpdateCollections") = .UpdateCollections
                oValues("NumCollections") = .NumCollections
                oValues("UserName") = .Name
                oValues("Telephone") = .Telephone
                oValues("Email") = .Email
            End With
            With udtPrint
                oValues("AllToBlack") = .AllToBlack
                oValues("PrintMarks") = .PrintMarks
                oValues("PrintMarkStyle") = .PrintMarkStyle
                oValues("LineWidth") = .LineWidth
                oValues("PrintScale") = .PrintScale
            End With
            With udtText
                oValues("FontName") = .FontName
                oValues("TextHeight") = .TextHeight
                oValues("PrintText") = .PrintText
            End With
            With udtNotes
                oValues("CustomNotes") = .CustomNotes
                oValues("NoteText1") = .NoteText1
                oValues("NoteText2") = .NoteText2
                oValues("NoteText3") = .NoteText3
                oValues("NoteText4") = .NoteText4
                oValues("NoteText5") = .NoteText5
                oValues("NoteText6") = .NoteText6
                oValues("NoteText7") = .NoteText7
                oValues("NoteText8") = .NoteText8
                oValues("NoteText9") = .NoteText9
                oValues("NoteText10") = .NoteText10
            End With
            UpdateRow("Settings", oValues)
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
            With udtGlobal
                oValues("WindowState") = .WindowState
                oValues("LaunchInstance") = .LaunchInstance
                oValues("formMainX") = .formMainPt.X
                oValues("formMainY") = .formMainPt.Y
                oValues("formMainWidth") = .formMainSize.Width
                oValues("formMainHeight") = .formMainSize.Height
                oValues("formHelpX") = .formHelpPt.X
                oValues("formHelpY") = .formHelpPt.Y
                oValues("formHelpWidth") = .formHelpSize.Width
                oValues("formHelpHeight") = .formHelpSize.Height
            End With
            With udtReminders
                oValues("SaveFiles") = .SaveFiles
                oValues("ReviewSummary") = .ReviewSummary
                oValues("PrintNoSeams") = .PrintNoSeams
                oValues("ReviewGuideSheet") = .ReviewGuideSheet
                oValues("AddNotes") = .AddNotes
                oValues("PrintMarks") = .PrintMarks
                oValues("CheckUpdate") = .CheckUpdate
                oValues("PrintPDF") = .PrintPDF
                oValues("SetFitDefaults") = .SetFitDefaults
                oValues("TakeMeas") = .TakeMeas
                oValues("NewCollections") = .NewCollections
                oValues("Reminder1") = .RemOn1
                oValues("Reminder2") = .RemOn2
                oValues("Reminder3") = .RemOn3
                oValues("Reminder4") = .RemOn4
                oValues("Reminder5") = .RemOn5
                oValues("RemShow1") = .RemShow1
                oValues("RemShow2") = .RemShow2
                oValues("RemShow3") = .RemShow3
                oValues("RemShow4") = .RemShow4
                oValues("RemShow5") = .RemShow5
                oValues("RemText1") = .RemText1
                oValues("RemText2") = .RemText2
                oValues("RemText3") = .RemText3
                oValues("RemText4") = .RemText4
                oValues("RemText5") = .RemText5
            End With
            With udtOptionalChart
                oValues("DMeasText1") = .DMeasText1
                oValues("DMeasText2") = .DMeasText2
                oValues("DMeasText3") = .DMeasText3
                oValues("DMeasText4") = .DMeasText4
                oValues("DMeasText5") = .DMeasText5
                oValues("DMeasText6") = .DMeasText6
                oValues("DMeasText7") = .DMeasText7
                oValues("DMeasText8") = .DMeasText8
                oValues("DMeasText9") = .DMeasText9
                oValues("DMeasText10") = .DMeasText10
            End With
            UpdateRow("Config", oValues)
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
