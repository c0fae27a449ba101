' Keeps the program's preferences, window layout, reminders, recent-file list and named line
' styles in a SQL Server Compact database reached through gsChartsData, and copies them into and
' out of shared global structures such as udtGlobal, udtPrint, udtObj, udtText, udtReminders,
' udtStyle and gsRecentFiles. Each routine opens its own connection, runs one query or command,
' and sends any exception to GeneralError with its own name. Loading only fills a field when its
' column isn't null, so values already in the globals stay as defaults. LoadSettings has to run
' first at start-up, because it applies those defaults and then calls LoadConfigSettings. The
' Update routines write the globals back to the single row whose ID is 0, and the style routines
' work on the PEStyles rows whose Name matches udtStyle.Name.
Imports System.Data.SqlServerCe

Module Settings

    ''' <summary>
    ''' Applies hard-coded defaults, overlays the first row of Settings, then loads Config, reads
    ''' the screen size and derives the unit fields from iUnits. The defaults hold only where a
    ''' column is null or the table has no rows, because every non-null column replaces them.
    ''' </summary>
    Friend Sub LoadSettings()

        ' Fill opens and closes this connection itself, so it is never opened explicitly here; the
        ' Finally block disposes it.
        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim cDT As New DataTable
        Dim r As DataRow

        With udtGlobal

            ' An empty path or a bare drive root counts as unset and is pointed at the Patterns
            ' folder under gsSystemPath. This check runs before the database read, so a stored
            ' path replaces this default afterwards.
            If .LastOpenPath = String.Empty Or .LastOpenPath = "C:\" Or .LastOpenPath = "c:\" Then

                .LastOpenPath = gsSystemPath & "\Patterns"

            End If

            If .LastSavePath = String.Empty Or .LastSavePath = "C:\" Or .LastSavePath = "c:\" Then

                .LastSavePath = gsSystemPath & "\Patterns"

            End If

        End With

        With udtPrint

            ' A zero print line width is raised to 1 before the database read. A stored LineWidth
            ' column then replaces it, even a stored 0.
            If .LineWidth = 0 Then
                .LineWidth = 1
            End If

        End With

        ' These eight entries are fixed on every load and are not read from the database.
        LineStyleArray(0) = 0
        LineStyleArray(1) = 18
        LineStyleArray(2) = 38   '60 single
        LineStyleArray(3) = 41
        LineStyleArray(4) = 44
        LineStyleArray(5) = 47
        LineStyleArray(6) = 37
        LineStyleArray(7) = 26

        ' The Settings row has no Type or Layer column, so after this method they always hold 0
        ' and 14.
        With udtObj
            .Type = 0
            .Layer = 14
        End With

        Try

            ' This guard skips the query when no connection string is set. The defaults above and
            ' the code after End Try still run.
            If gsChartsData <> String.Empty Then

                sSQL = "SELECT * FROM Settings"

                Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, newConnection)
                dataAdapter.Fill(cDT)

                ' Only the first row is used, and no column restricts which row that is.
                ' UpdateSettings writes the row with ID 0, so this relies on that being the only
                ' row or the first one.
                If cDT.Rows.Count <> 0 Then
                    r = cDT.Rows(0)

                    With udtGlobal

                        ' Each read assigns the raw column value to a typed field and relies on
                        ' VB's implicit conversion. Booleans that UpdateSettings stored as the
                        ' text "True" or "False" convert back this way.
                        If Not DBNull.Value.Equals(r.Item("Units")) Then
                            .iUnits = r.Item("Units")
                        End If

                        If Not DBNull.Value.Equals(r.Item("Skin")) Then
                            .SkinName = r.Item("Skin")
                        End If

                        If Not DBNull.Value.Equals(r.Item("UnGroup")) Then
                            .UngroupOnOpenFlag = r.Item("Ungroup")
                        End If

                        If Not DBNull.Value.Equals(r.Item("ShowSuperTips")) Then
                            .ShowSuperTips = r.Item("ShowSuperTips")
                        End If

                        If Not DBNull.Value.Equals(r.Item("LastUpdate")) Then
                            .LastUpdate = r.Item("LastUpdate")
                        End If

                        If Not DBNull.Value.Equals(r.Item("LastSavePath")) Then
                            .LastSavePath = r.Item("LastSavePath")
                        End If

                        If Not DBNull.Value.Equals(r.Item("LastOpenPath")) Then
                            .LastOpenPath = r.Item("LastOpenPath")
                        End If

                        If Not DBNull.Value.Equals(r.Item("OpenStyleName")) Then
                            .OpenStyleName = r.Item("OpenStyleName")
                        End If

                        If Not DBNull.Value.Equals(r.Item("OpenPE")) Then
                            .OpenPE = r.Item("OpenPE")
                        End If

                    End With

                    With udtPrint

                        If Not DBNull.Value.Equals(r.Item("AllToBlack")) Then
                            .AllToBlack = r.Item("AllToBlack")
                        End If

                        If Not DBNull.Value.Equals(r.Item("PrintMarks")) Then
                            .PrintMarks = r.Item("PrintMarks")
                        End If

                        If Not DBNull.Value.Equals(r.Item("PrintMarkStyle")) Then
                            .PrintMarkStyle = r.Item("PrintMarkStyle")
                        End If

                        If Not DBNull.Value.Equals(r.Item("LineWidth")) Then
                            .LineWidth = r.Item("LineWidth")
                        End If

                    End With

                    With udtObj

                        If Not DBNull.Value.Equals(r.Item("ObjLineWidth")) Then
                            .Width = r.Item("ObjLineWidth")
                        End If

                        If Not DBNull.Value.Equals(r.Item("ObjLineStyle")) Then
                            .Style = r.Item("ObjLineStyle")
                        End If

                        If Not DBNull.Value.Equals(r.Item("ObjLineColor")) Then
                            ' The colour is stored as the integer from Color.ToArgb in
                            ' UpdateSettings, and FromArgb reverses it. A stored -16777216, for
                            ' example, becomes opaque black.
                            .Color = Color.FromArgb(r.Item("ObjLineColor"))
                        End If

                    End With

                    With udtGlobal

                        If Not DBNull.Value.Equals(r.Item("DefaultUserStyle")) Then
                            .DefaultUserStyle = r.Item("DefaultUserStyle")
                        End If

                    End With

                    With udtText

                        If Not DBNull.Value.Equals(r.Item("PEFontName")) Then
                            .FontName = r.Item("PEFontName")
                        End If

                        If Not DBNull.Value.Equals(r.Item("PETextHeight")) Then
                            .TextHeight = r.Item("PETextHeight")
                        End If

                        If Not DBNull.Value.Equals(r.Item("PETextAngle")) Then
                            .TextAngle = r.Item("PETextAngle")
                        End If

                        If Not DBNull.Value.Equals(r.Item("PETextColor")) Then
                            .TextColor = Color.FromArgb(r.Item("PETextColor"))
                        End If

                    End With

                    With udtGlobal

                        If Not DBNull.Value.Equals(r.Item("PEWindowState")) Then
                            ' PEWindowState fills WindowState here, but LoadConfigSettings runs
                            ' after this and assigns a non-null Config.WindowState to the same
                            ' field, so the Config value wins.
                            .WindowState = r.Item("PEWindowState")
                        End If

                        If Not DBNull.Value.Equals(r.Item("ResetPEToolbar")) Then
                            .ResetPEToolbar = r.Item("ResetPEToolbar")
                        End If

                        If Not DBNull.Value.Equals(r.Item("TouchMode")) Then
                            .TouchMode = r.Item("TouchMode")
                        End If

                    End With

                End If

            End If

        Catch ex As Exception

            ' All read failures go through this handler. Fields assigned before the failing column
            ' keep their new values, and the ones after it keep their defaults.
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            ' Both objects are disposed whether or not the read succeeded, and the work below
            ' still runs after an error.
            cDT.Dispose()
            newConnection.Dispose()

        End Try


        ' This has to follow the Settings read, because it can overwrite WindowState and it clamps
        ' the window positions and sizes it loads.
        LoadConfigSettings() 'new

        GetScreenResolution()

        ' ResetPEToolbar comes from the Settings row. When it is true, the toolbar is reset on
        ' every start-up until the flag is saved as false.
        If udtGlobal.ResetPEToolbar = True Then
            ResetToolbar()
        End If

        udtGlobal.ShowToolbars = True

        ' Setup global units:
        If udtGlobal.iUnits = 1 Then

            With udtGlobal
                ' dUnits scales the inch base to the display unit, so one inch is shown as 2.54
                ' cm.
                .dUnits = 2.54 ' metric conversion units
                .RoundUnits = 1
                .sUnits = "Centimeters" ' full name of units
                .sUnitsAbr = "cm" ' abbreviated
            End With

        Else ' English:

            With udtGlobal
                .dUnits = 1 ' english units are the base units (100 = 1")
                .RoundUnits = 3
                .sUnits = "Inches" ' full name of units
                .sUnitsAbr = "in" ' abbreviated (2 characters)
            End With

        End If

    End Sub

    ''' <summary>
    ''' Writes the current preferences into the Settings row with ID = 0. With no such row, the
    ''' UPDATE changes nothing and raises no error. Skin, UnGroup, ShowSuperTips, LastUpdate
    ''' and the print columns other than PrintMarks read by LoadSettings are not written here.
    ''' </summary>
    Friend Sub UpdateSettings()

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim newCommand As New SqlCeCommand

        ' The main form's current state is copied into udtGlobal first, so the saved PEWindowState
        ' is the live value rather than the one loaded at start-up.
        udtGlobal.WindowState = frmPatterns.WindowState

        Try

            newCommand.Connection = newConnection
            newConnection.Open()

            ' Only the row with ID 0 is targeted. OpenYC is written here but not read back by
            ' LoadSettings.
            Dim sSQL As String = "UPDATE Settings SET LastSavePath = @LastSavePath" &
                                 ", LastOpenPath = @LastOpenPath" &
                                 ", OpenPE = @OpenPE" &
                                 ", OpenYC = @OpenYC" &
                                 ", OpenStyleName = @OpenStyleName" &
                                 ", ObjLineColor = @ObjLineColor" &
                                 ", ObjLineWidth = @ObjLineWidth" &
                                 ", ObjLineStyle = @ObjLineStyle" &
                                 ", DefaultUserStyle = @DefaultUserStyle" &
                                 ", PETextColor = @PETextColor" &
                                 ", PETextAngle = @PETextAngle" &
                                 ", PEFontName = @PEFontName" &
                                 ", PETextHeight = @PETextHeight" &
                                 ", PEWindowState = @PEWindowState" &
                                 ", ResetPEToolbar = @ResetPEToolbar" &
                                 ", Units = @Units" &
                                 ", PrintMarks = @PrintMarks" &
                                 " WHERE ID = 0"
            newCommand.CommandText = sSQL
            AddTextParameter(newCommand, "@LastSavePath", udtGlobal.LastSavePath)
            AddTextParameter(newCommand, "@LastOpenPath", udtGlobal.LastOpenPath)
            ' Booleans go in as text through CStr, such as "True". LoadSettings converts that text
            ' back when it assigns it to the field.
            AddTextParameter(newCommand, "@OpenPE", CStr(udtGlobal.OpenPE))
            AddTextParameter(newCommand, "@OpenYC", CStr(udtGlobal.OpenYC))
            AddTextParameter(newCommand, "@OpenStyleName", udtGlobal.OpenStyleName)
            ' Colours are saved as signed ARGB integers so that Color.FromArgb in LoadSettings can
            ' rebuild them exactly.
            newCommand.Parameters.AddWithValue("@ObjLineColor", udtObj.Color.ToArgb)
            newCommand.Parameters.AddWithValue("@ObjLineWidth", udtObj.Width)
            newCommand.Parameters.AddWithValue("@ObjLineStyle", udtObj.Style)
            AddTextParameter(newCommand, "@DefaultUserStyle", udtGlobal.DefaultUserStyle)
            newCommand.Parameters.AddWithValue("@PETextColor", udtText.TextColor.ToArgb)
            newCommand.Parameters.AddWithValue("@PETextAngle", udtText.TextAngle)
            AddTextParameter(newCommand, "@PEFontName", udtText.FontName)
            newCommand.Parameters.AddWithValue("@PETextHeight", udtText.TextHeight)
            newCommand.Parameters.AddWithValue("@PEWindowState", udtGlobal.WindowState)
            AddTextParameter(newCommand, "@ResetPEToolbar", CStr(udtGlobal.ResetPEToolbar))
            newCommand.Parameters.AddWithValue("@Units", udtGlobal.iUnits)
            AddTextParameter(newCommand, "@PrintMarks", CStr(udtPrint.PrintMarks))
            newCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            ' Close runs even when Open failed. Closing a connection that is already closed does
            ' nothing.
            newConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Loads window geometry, instance options and reminder settings from the first row of Config
    ''' into udtGlobal and udtReminders. It then forces the geometry into a usable range and,
    ''' outside retail mode, turns two reminders off. Unlike LoadSettings, it doesn't check
    ''' gsChartsData before querying.
    ''' </summary>
    Friend Sub LoadConfigSettings()

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim cDT As New DataTable
        Dim r As DataRow

        Try

            sSQL = "SELECT * FROM Config"

            Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, newConnection)
            dataAdapter.Fill(cDT)

            ' With no row, the globals keep whatever they held before. The range checks below
            ' still run, so zero sizes become the default sizes.
            If cDT.Rows.Count <> 0 Then

                r = cDT.Rows(0)

                With udtGlobal

                    If Not DBNull.Value.Equals(r.Item("WindowState")) Then
                        .WindowState = r.Item("WindowState")
                    End If

                    If Not DBNull.Value.Equals(r.Item("LaunchInstance")) Then
                        .LaunchInstance = r.Item("LaunchInstance")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formMainX")) Then
                        ' Points and sizes are set one coordinate at a time. A null X leaves the
                        ' earlier X in place while Y can still change.
                        .formMainPt.X = r.Item("formMainX")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formMainY")) Then
                        .formMainPt.Y = r.Item("formMainY")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formMainWidth")) Then
                        .formMainSize.Width = r.Item("formMainWidth")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formMainHeight")) Then
                        .formMainSize.Height = r.Item("formMainHeight")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formHelpX")) Then
                        .formHelpPt.X = r.Item("formHelpX")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formHelpY")) Then
                        .formHelpPt.Y = r.Item("formHelpY")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formHelpWidth")) Then
                        .formHelpSize.Width = r.Item("formHelpWidth")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formHelpHeight")) Then
                        .formHelpSize.Height = r.Item("formHelpHeight")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formDockerX")) Then
                        .formDockerPt.X = r.Item("formDockerX")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formDockerY")) Then
                        .formDockerPt.Y = r.Item("formDockerY")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formTextX")) Then
                        .formTextPt.X = r.Item("formTextX")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formTextY")) Then
                        .formTextPt.Y = r.Item("formTextY")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formTapeMeasX")) Then
                        .formTapeMeasPt.X = r.Item("formTapeMeasX")
                    End If

                    If Not DBNull.Value.Equals(r.Item("formTapeMeasY")) Then
                        .formTapeMeasPt.Y = r.Item("formTapeMeasY")
                    End If

                End With

                With udtReminders

                    If Not DBNull.Value.Equals(r.Item("SaveFiles")) Then
                        .SaveFiles = r.Item("SaveFiles")
                    End If

                    ' This PrintMarks is a reminder flag in udtReminders. It is separate from the
                    ' PrintMarks print option that LoadSettings reads from the Settings table.
                    If Not DBNull.Value.Equals(r.Item("PrintMarks")) Then
                        .PrintMarks = r.Item("PrintMarks")
                    End If

                    If Not DBNull.Value.Equals(r.Item("PrintPDF")) Then
                        .PrintPDF = r.Item("PrintPDF")
                    End If

                    If Not DBNull.Value.Equals(r.Item("Reminder1")) Then
                        .RemOn1 = r.Item("Reminder1")
                    End If

                    If Not DBNull.Value.Equals(r.Item("Reminder2")) Then
                        .RemOn2 = r.Item("Reminder2")
                    End If

                    If Not DBNull.Value.Equals(r.Item("Reminder3")) Then
                        .RemOn3 = r.Item("Reminder3")
                    End If

                    If Not DBNull.Value.Equals(r.Item("Reminder4")) Then
                        .RemOn4 = r.Item("Reminder4")
                    End If

                    If Not DBNull.Value.Equals(r.Item("Reminder5")) Then
                        .RemOn5 = r.Item("Reminder5")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemShow1")) Then
                        .RemShow1 = r.Item("RemShow1")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemShow2")) Then
                        .RemShow2 = r.Item("RemShow2")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemShow3")) Then
                        .RemShow3 = r.Item("RemShow3")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemShow4")) Then
                        .RemShow4 = r.Item("RemShow4")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemShow5")) Then
                        .RemShow5 = r.Item("RemShow5")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemText1")) Then
                        .RemText1 = r.Item("RemText1")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemText2")) Then
                        .RemText2 = r.Item("RemText2")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemText3")) Then
                        .RemText3 = r.Item("RemText3")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemText4")) Then
                        .RemText4 = r.Item("RemText4")
                    End If

                    If Not DBNull.Value.Equals(r.Item("RemText5")) Then
                        .RemText5 = r.Item("RemText5")
                    End If

                End With

            End If

            'Test in case screen resolution has changed
            With udtGlobal

                ' A negative coordinate is moved to 200. For example, a main form stored at (-40,
                ' 120) is placed at (200, 120).
                If .formMainPt.X < 0 Then
                    .formMainPt.X = 200
                End If

                If .formMainPt.Y < 0 Then
                    .formMainPt.Y = 200
                End If

                ' A width or height of 200 or less counts as unusable and is replaced. For
                ' example, a stored 150 x 700 main form becomes 1300 x 700.
                If .formMainSize.Width <= 200 Then
                    .formMainSize.Width = 1300
                End If

                If .formMainSize.Height <= 200 Then
                    .formMainSize.Height = 900
                End If

                If .formHelpPt.X < 0 Then
                    .formHelpPt.X = 200
                End If

                If .formHelpPt.Y < 0 Then
                    .formHelpPt.Y = 200
                End If

                If .formHelpSize.Width <= 200 Then
                    .formHelpSize.Width = 1000
                End If

                If .formHelpSize.Height <= 200 Then
                    .formHelpSize.Height = 800
                End If

                ' The docker, text and tape-measure forms only have their positions checked here,
                ' because no sizes are loaded for them.
                If .formDockerPt.X < 0 Then
                    .formDockerPt.X = 200
                End If

                If .formDockerPt.Y < 0 Then
                    .formDockerPt.Y = 200
                End If

                If .formTextPt.X < 0 Then
                    .formTextPt.X = 200
                End If

                If .formTextPt.Y < 0 Then
                    .formTextPt.Y = 200
                End If

                If .formTapeMeasPt.X < 0 Then
                    .formTapeMeasPt.X = 200
                End If

                If .formTapeMeasPt.Y < 0 Then
                    .formTapeMeasPt.Y = 200
                End If

                .formMainSize = New Size(.formMainSize.Width, .formMainSize.Height)
                .formMainPt = New Point(.formMainPt.X, .formMainPt.Y)

                .formHelpSize = New Size(.formHelpSize.Width, .formHelpSize.Height)
                .formHelpPt = New Point(.formHelpPt.X, .formHelpPt.Y)

            End With

            ' Outside retail mode the SaveFiles and PrintMarks reminders are always off, whatever
            ' is stored. UpdateConfigSettings then writes that false PrintMarks back to Config.
            If gbRetailMode = False Then

                With udtReminders
                    .SaveFiles = False
                    .PrintMarks = False
                End With

            End If

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            cDT.Dispose()
            newConnection.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Takes the main form's current state, size and location into udtGlobal, replaces zero values,
    ''' then writes the reminder settings, WindowState and three secondary-form positions to the
    ''' Config row with ID 0.
    ''' </summary>
    Friend Sub UpdateConfigSettings()

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim newCommand As New SqlCeCommand

        udtGlobal.WindowState = frmPatterns.WindowState
        udtGlobal.formMainSize.Width = frmPatterns.Width
        udtGlobal.formMainSize.Height = frmPatterns.Height
        udtGlobal.formMainPt.X = frmPatterns.Location.X
        udtGlobal.formMainPt.Y = frmPatterns.Location.Y

        ' Only exact zeros are replaced here, for example a location of (0, 50) becomes (200, 50).
        ' Negative coordinates pass through unchanged and are only clamped by LoadConfigSettings.
        If udtGlobal.formMainPt.X = 0 Then
            udtGlobal.formMainPt.X = 200
        End If

        If udtGlobal.formMainPt.Y = 0 Then
            udtGlobal.formMainPt.Y = 100
        End If

        ' The main-form size and location captured here stay in memory only, because the UPDATE
        ' below has no formMain or formHelp columns.
        If udtGlobal.formMainSize.Width = 0 Then
            udtGlobal.formMainSize.Width = 1300
        End If

        If udtGlobal.formMainSize.Height = 0 Then
            udtGlobal.formMainSize.Height = 900
        End If

        Try

            newCommand.Connection = newConnection
            newConnection.Open()

            Dim sSQL As String = "UPDATE Config SET PrintMarks = @PrintMarks" &
                                            ", PrintPDF = @PrintPDF" &
                                            ", Reminder1 = @Reminder1" &
                                            ", Reminder2 = @Reminder2" &
                                            ", Reminder3 = @Reminder3" &
                                            ", Reminder4 = @Reminder4" &
                                            ", Reminder5 = @Reminder5" &
                                            ", RemText1 = @RemText1" &
                                            ", RemText2 = @RemText2" &
                                            ", RemText3 = @RemText3" &
                                            ", RemText4 = @RemText4" &
                                            ", RemText5 = @RemText5" &
                                            ", RemShow1 = @RemShow1" &
                                            ", RemShow2 = @RemShow2" &
                                            ", RemShow3 = @RemShow3" &
                                            ", RemShow4 = @RemShow4" &
                                            ", RemShow5 = @RemShow5" &
                                            ", WindowState = @WindowState" &
                                            ", formDockerX = @formDockerX" &
                                            ", formDockerY = @formDockerY" &
                                            ", formTextX = @formTextX" &
                                            ", formTextY = @formTextY" &
                                            ", formTapeMeasX = @formTapeMeasX" &
                                            ", formTapeMeasY = @formTapeMeasY" &
                                            " WHERE ID = 0"
            newCommand.CommandText = sSQL
            ' The reminder on/off flags and PrintPDF are stored as text through CStr. The RemShow
            ' values go in through AddWithValue with their own types.
            AddTextParameter(newCommand, "@PrintMarks", CStr(udtReminders.PrintMarks))
            AddTextParameter(newCommand, "@PrintPDF", CStr(udtReminders.PrintPDF))
            AddTextParameter(newCommand, "@Reminder1", CStr(udtReminders.RemOn1))
            AddTextParameter(newCommand, "@Reminder2", CStr(udtReminders.RemOn2))
            AddTextParameter(newCommand, "@Reminder3", CStr(udtReminders.RemOn3))
            AddTextParameter(newCommand, "@Reminder4", CStr(udtReminders.RemOn4))
            AddTextParameter(newCommand, "@Reminder5", CStr(udtReminders.RemOn5))
            AddTextParameter(newCommand, "@RemText1", udtReminders.RemText1)
            AddTextParameter(newCommand, "@RemText2", udtReminders.RemText2)
            AddTextParameter(newCommand, "@RemText3", udtReminders.RemText3)
            AddTextParameter(newCommand, "@RemText4", udtReminders.RemText4)
            AddTextParameter(newCommand, "@RemText5", udtReminders.RemText5)
            newCommand.Parameters.AddWithValue("@RemShow1", udtReminders.RemShow1)
            newCommand.Parameters.AddWithValue("@RemShow2", udtReminders.RemShow2)
            newCommand.Parameters.AddWithValue("@RemShow3", udtReminders.RemShow3)
            newCommand.Parameters.AddWithValue("@RemShow4", udtReminders.RemShow4)
            newCommand.Parameters.AddWithValue("@RemShow5", udtReminders.RemShow5)
            ' This WindowState is the one LoadConfigSettings reads back last, so it decides the
            ' state restored at the next start.
            newCommand.Parameters.AddWithValue("@WindowState", udtGlobal.WindowState)
            newCommand.Parameters.AddWithValue("@formDockerX", udtGlobal.formDockerPt.X)
            newCommand.Parameters.AddWithValue("@formDockerY", udtGlobal.formDockerPt.Y)
            newCommand.Parameters.AddWithValue("@formTextX", udtGlobal.formTextPt.X)
            newCommand.Parameters.AddWithValue("@formTextY", udtGlobal.formTextPt.Y)
            newCommand.Parameters.AddWithValue("@formTapeMeasX", udtGlobal.formTapeMeasPt.X)
            newCommand.Parameters.AddWithValue("@formTapeMeasY", udtGlobal.formTapeMeasPt.Y)
            newCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            newConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Stores one last-saved file path in Config row ID 0 by joining the two arguments directly.
    ''' </summary>
    Friend Sub UpdatePELastSavedFile(sPathName As String, sFileName As String)

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim newCommand As New SqlCeCommand

        Try

            newCommand.Connection = newConnection
            newConnection.Open()

            ' Concatenating the literal 0 produces the text "WHERE ID = 0".
            Dim sSQL As String = "UPDATE Config SET PELastSavedFile1 = @PELastSavedFile1 WHERE ID = " & 0
            newCommand.CommandText = sSQL
            ' No separator is inserted between the two parts, so sPathName must already end with
            ' one. For example, "Patterns\" and "a.pat" give "Patterns\a.pat".
            AddTextParameter(newCommand, "@PELastSavedFile1", sPathName & sFileName)
            newCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            newConnection.Close()

        End Try

    End Sub

    '6.5.5
    Friend Sub GetRecentFiles()

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim cDT As New DataTable
        Dim r As DataRow

        Try

            sSQL = "SELECT * FROM PERecentFiles WHERE ID = 0"

            Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, newConnection)
            dataAdapter.Fill(cDT)

            ' With no row, the array is left as it was. A null column leaves only its own slot
            ' unchanged.
            If cDT.Rows.Count <> 0 Then

                r = cDT.Rows(0)

                If Not DBNull.Value.Equals(r.Item("Recent1")) Then
                    gsRecentFiles(0) = r.Item("Recent1")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent2")) Then
                    gsRecentFiles(1) = r.Item("Recent2")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent3")) Then
                    gsRecentFiles(2) = r.Item("Recent3")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent4")) Then
                    gsRecentFiles(3) = r.Item("Recent4")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent5")) Then
                    gsRecentFiles(4) = r.Item("Recent5")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent6")) Then
                    gsRecentFiles(5) = r.Item("Recent6")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent7")) Then
                    gsRecentFiles(6) = r.Item("Recent7")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent8")) Then
                    gsRecentFiles(7) = r.Item("Recent8")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent9")) Then
                    gsRecentFiles(8) = r.Item("Recent9")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent10")) Then
                    gsRecentFiles(9) = r.Item("Recent10")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent11")) Then
                    gsRecentFiles(10) = r.Item("Recent11")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent12")) Then
                    gsRecentFiles(11) = r.Item("Recent12")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent13")) Then
                    gsRecentFiles(12) = r.Item("Recent13")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent14")) Then
                    gsRecentFiles(13) = r.Item("Recent14")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent15")) Then
                    gsRecentFiles(14) = r.Item("Recent15")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent16")) Then
                    gsRecentFiles(15) = r.Item("Recent16")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent17")) Then
                    gsRecentFiles(16) = r.Item("Recent17")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent18")) Then
                    gsRecentFiles(17) = r.Item("Recent18")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent19")) Then
                    gsRecentFiles(18) = r.Item("Recent19")
                End If

                If Not DBNull.Value.Equals(r.Item("Recent20")) Then
                    gsRecentFiles(19) = r.Item("Recent20")
                End If

            End If

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            cDT.Dispose()
            newConnection.Dispose()

        End Try

    End Sub

    '6.5.5
    Friend Sub WriteRecentFiles(sFileName As String)

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim newCommand As New SqlCeCommand

        Dim i As Integer
        Dim bMatch As Boolean

        ' The match scans all 20 slots and uses plain string equality on the full name.
        For i = 0 To 20 - 1

            If sFileName = gsRecentFiles(i) Then

                bMatch = True
                Exit For

            End If

        Next

        If Not bMatch Then

            ' The loop stops at 18 because it also looks at slot i + 1. VB treats Nothing as equal
            ' to String.Empty, so either test finds a free slot.
            For i = 0 To 18

                ' The name goes into the first free slot. With slots 0 to 4 filled, the check at i
                ' = 4 finds slot 5 empty and stores it there.
                If gsRecentFiles(i) = String.Empty Or gsRecentFiles(i) Is Nothing Then
                    gsRecentFiles(i) = sFileName
                    Exit For
                ElseIf gsRecentFiles(i + 1) = String.Empty Or gsRecentFiles(i + 1) Is Nothing Then
                    gsRecentFiles(i + 1) = sFileName
                    Exit For
                ElseIf i + 1 = 19 Then
                    gsRecentFiles(i + 1) = sFileName
                    Exit For
                End If

            Next

        End If

        Try

            newCommand.Connection = newConnection
            newConnection.Open()

            Dim sSQL As String = "UPDATE PERecentFiles SET Recent1 = @Recent1" &
                                            ", Recent2 = @Recent2" &
                                            ", Recent3 = @Recent3" &
                                            ", Recent4 = @Recent4" &
                                            ", Recent5 = @Recent5" &
                                            ", Recent6 = @Recent6" &
                                            ", Recent7 = @Recent7" &
                                            ", Recent8 = @Recent8" &
                                            ", Recent9 = @Recent9" &
                                            ", Recent10 = @Recent10" &
                                            ", Recent11 = @Recent11" &
                                            ", Recent12 = @Recent12" &
                                            ", Recent13 = @Recent13" &
                                            ", Recent14 = @Recent14" &
                                            ", Recent15 = @Recent15" &
                                            ", Recent16 = @Recent16" &
                                            ", Recent17 = @Recent17" &
                                            ", Recent18 = @Recent18" &
                                            ", Recent19 = @Recent19" &
                                            ", Recent20 = @Recent20" &
                                            " WHERE ID = 0"
            newCommand.CommandText = sSQL

            ' Parameter names are built as "@Recent1" to "@Recent20" to match the SQL above.
            ' AddTextParameter stores unused Nothing slots as empty strings, which the search
            ' above treats as free when they are read back.
            For i = 0 To 19
                AddTextParameter(newCommand, "@Recent" & (i + 1), gsRecentFiles(i))
            Next

            newCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            newConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Records the full pixel bounds of the primary screen only, whatever screen the forms are on.
    ''' </summary>
    Friend Sub GetScreenResolution()

        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

    End Sub

    ''' <summary>
    ''' Returns True when at least one PEStyles row has the name in udtStyle.Name. It returns False
    ''' when there is none, and also when the query fails, because the result is set to False before
    ''' the Try and the Catch doesn't change it.
    ''' </summary>
    Friend Function CheckForPEStyleRecord() As Boolean

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim cDT As New DataTable

        CheckForPEStyleRecord = False

        Try

            sSQL = "SELECT * FROM PEStyles WHERE Name = @Name"

            Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, newConnection)
            AddTextParameter(dataAdapter.SelectCommand, "@Name", udtStyle.Name)
            dataAdapter.Fill(cDT)

            If cDT.Rows.Count > 0 Then
                CheckForPEStyleRecord = True
                ' Exit Function inside the Try still runs the Finally, so the table and connection
                ' are disposed on this path too.
                Exit Function
            End If

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            cDT.Dispose()
            newConnection.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Replaces the items of frmDockerOB.cboSTStyles with the names of all PEStyles rows in Name
    ''' order.
    ''' </summary>
    Friend Sub LoadPEStylesListBox()
        ' get list of styles from database
        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim cDT As New DataTable
        Dim r As DataRow
        Dim i As Integer

        Try

            sSQL = "SELECT * FROM PEStyles ORDER BY Name"

            Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, newConnection)
            dataAdapter.Fill(cDT)

            ' The list is cleared only after Fill succeeds, so a failed query leaves the old items
            ' in place.
            frmDockerOB.cboSTStyles.Properties.Items.Clear()

            ' The counter i moves in step with For Each, so reading cDT.Rows(i) returns the row
            ' the loop already supplied. A null Name makes CStr throw, which ends the loop through
            ' the Catch and keeps the names added so far.
            For Each r In cDT.Rows
                r = cDT.Rows(i)
                frmDockerOB.cboSTStyles.Properties.Items.Add(CStr(r.Item("Name")))
                i += 1
            Next

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            cDT.Dispose()
            newConnection.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Fills frmPatterns.ricboUserStyles with the same Name-ordered list of PEStyles names that
    ''' LoadPEStylesListBox uses.
    ''' </summary>
    Friend Sub LoadStatusBarSylesListBox()
        ' get list of styles from database
        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim cDT As New DataTable
        Dim r As DataRow
        Dim i As Integer

        Try
            ' clear existing entries
            frmPatterns.ricboUserStyles.Items.Clear()

            sSQL = "SELECT * FROM PEStyles ORDER BY Name"

            Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, newConnection)
            dataAdapter.Fill(cDT)

            For Each r In cDT.Rows
                r = cDT.Rows(i)
                frmPatterns.ricboUserStyles.Items.Add(CStr(r.Item("Name")))
                i += 1
            Next

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            cDT.Dispose()
            newConnection.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Loads LineType, Width and Color into udtStyle from the first PEStyles row named
    ''' udtStyle.Name. The name itself is the lookup key and isn't changed.
    ''' </summary>
    Friend Sub LoadPEStyleRecord()

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim cDT As New DataTable
        Dim r As DataRow

        Try

            sSQL = "SELECT * FROM PEStyles WHERE Name = @Name"

            Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, newConnection)
            AddTextParameter(dataAdapter.SelectCommand, "@Name", udtStyle.Name)
            dataAdapter.Fill(cDT)

            ' When no row has that name, udtStyle keeps its current values and no error is raised.
            If cDT.Rows().Count = 0 Then
                'No settings record yet
            Else
                r = cDT.Rows(0)

                If Not DBNull.Value.Equals(r.Item("LineType")) Then
                    udtStyle.LineType = r.Item("LineType")
                End If

                If Not DBNull.Value.Equals(r.Item("Width")) Then
                    udtStyle.Width = r.Item("Width")
                End If

                If Not DBNull.Value.Equals(r.Item("Color")) Then
                    ' Color is stored as the ToArgb integer written by UpdatePEStyleRecord, and
                    ' FromArgb reverses it.
                    udtStyle.Color = Color.FromArgb(r.Item("Color"))
                End If

            End If

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            cDT.Dispose()
            newConnection.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Creates a style in two steps: an INSERT with just the name, then UpdatePEStyleRecord to fill
    ''' the other columns for that name.
    ''' </summary>
    Friend Sub SavePEStyleRecord()

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim newCommand As New SqlCeCommand

        Try

            newCommand.Connection = newConnection
            newConnection.Open()

            Dim sSQL As String = "INSERT INTO PEStyles(Name) VALUES (@Name)"
            newCommand.CommandText = sSQL
            AddTextParameter(newCommand, "@Name", udtStyle.Name)
            newCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            newConnection.Close()

        End Try

        ' This runs after the Finally even when the INSERT raised an error, so a row that already
        ' has the name still gets the current values.
        UpdatePEStyleRecord()

    End Sub

    ''' <summary>
    ''' Writes udtStyle's LineType, Width and ARGB colour to every PEStyles row whose Name matches
    ''' udtStyle.Name. No match changes nothing and raises no error.
    ''' </summary>
    Friend Sub UpdatePEStyleRecord()

        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim newCommand As New SqlCeCommand

        Try

            newCommand.Connection = newConnection
            newConnection.Open()

            Dim sSQL As String = "UPDATE PEStyles " &
            "Set LineType = @LineType, " &
            "Width = @Width, " &
            "Color = @Color " &
            "WHERE Name = @Name"
            newCommand.CommandText = sSQL
            newCommand.Parameters.AddWithValue("@LineType", udtStyle.LineType)
            newCommand.Parameters.AddWithValue("@Width", udtStyle.Width)
            newCommand.Parameters.AddWithValue("@Color", udtStyle.Color.ToArgb())
            AddTextParameter(newCommand, "@Name", udtStyle.Name)
            newCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            newConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Removes every PEStyles row named udtStyle.Name. It leaves udtStyle and the style lists on
    ''' the forms unchanged, so callers must reload those lists.
    ''' </summary>
    Friend Sub DeletePEStyleRecord()
        Dim newConnection = New SqlCeConnection(gsChartsData)
        Dim newCommand As New SqlCeCommand

        Try

            newCommand.Connection = newConnection
            newConnection.Open()

            Dim sSQL As String = "DELETE FROM PEStyles " & "WHERE Name = @Name"

            newCommand.CommandText = sSQL
            AddTextParameter(newCommand, "@Name", udtStyle.Name)
            newCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        Finally

            newConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Adds a string parameter and turns Nothing into String.Empty, so an unset text field is saved
    ''' as an empty string. GetRecentFiles and LoadSettings read that back as a blank rather than a
    ''' null.
    ''' </summary>
    Private Sub AddTextParameter(command As SqlCeCommand, name As String, value As String)

        command.Parameters.AddWithValue(name, If(value, String.Empty))

    End Sub

End Module
