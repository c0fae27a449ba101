' Loads and saves the program's settings in a SQL Server Compact database (connection string
' gsChartsData), copying them into and out of shared global structures: udtGlobal, udtPrint,
' udtText, udtReminders, udtDisplay and the gsRecentFiles array. LoadSettings reads the Settings
' table, then calls LoadConfigSettings for the Config table and GetScreenResolution, and finally
' fills in defaults for paths, line width and units. Because of that order, Config values
' overwrite any Settings values that feed the same fields. The writers only issue UPDATE
' statements against the row with ID 0, so those rows must already exist; if they don't, the
' update changes nothing and raises no error. Database errors are caught and reported through
' CustomBox or GeneralError, and the caller carries on.
Option Explicit On
Imports System.Data.Sql
Imports System.Data.SqlServerCe

Module Settings
    ''' <summary>
    ''' Reads the Settings table into the globals. The database read is skipped when gsChartsData is
    ''' empty. The config load and the defaults below still run in that case, because they sit
    ''' outside the Try block.
    ''' </summary>
    Friend Sub LoadSettings()
        Dim myConnection As New SqlCeConnection(gsChartsData)
        Dim mySQL As String
        Dim dt As New DataTable
        Dim dr As DataRow

        Try
            If gsChartsData <> "" Then
                mySQL = "SELECT * FROM Settings"

                Dim da As New SqlCeDataAdapter(mySQL, myConnection)
                ' Fill opens and closes the connection itself, so no explicit Open is needed here.
                da.Fill(dt)

                If dt.Rows.Count <> 0 Then
                    'there should ONLY be 1 row in the table so this should be skewed
                    dr = dt.Rows(0) 'so just load 0 always
                    ' Each column is copied only when it is not DBNull, so a null column leaves
                    ' the field's previous value. The assignments rely on implicit conversion from
                    ' Object. A value that cannot convert throws into the Catch block, and every
                    ' field after it stays unloaded.
                    If Not DBNull.Value.Equals(dr("Units")) Then udtGlobal.iUnits = dr("Units")
                    If Not DBNull.Value.Equals(dr("Skin")) Then udtGlobal.SkinName = dr("Skin")
                    If Not DBNull.Value.Equals(dr("Rotate")) Then udtGlobal.RotateOnOpenFlag = dr("Rotate")
                    If Not DBNull.Value.Equals(dr("ShowSuperTips")) Then udtGlobal.ShowSuperTips = dr("ShowSuperTips")
                    If Not DBNull.Value.Equals(dr("LastUpdate")) Then udtGlobal.LastUpdate = dr("LastUpdate")
                    If Not DBNull.Value.Equals(dr("LastSavePath")) Then udtGlobal.LastSavePath = dr("LastSavePath")
                    If Not DBNull.Value.Equals(dr("LastOpenPath")) Then udtGlobal.LastOpenPath = dr("LastOpenPath")
                    If Not DBNull.Value.Equals(dr("OpenStyleName")) Then udtGlobal.OpenStyleName = dr("OpenStyleName")
                    If Not DBNull.Value.Equals(dr("OpenYC")) Then udtGlobal.OpenYC = dr("OpenYC")
                    If Not DBNull.Value.Equals(dr("IsLayout")) Then udtGlobal.IsLayout = dr("IsLayout")

                    If Not DBNull.Value.Equals(dr("AllToBlack")) Then udtPrint.AllToBlack = dr("AllToBlack")
                    If Not DBNull.Value.Equals(dr("PrintMarks")) Then udtPrint.PrintMarks = dr("PrintMarks")
                    If Not DBNull.Value.Equals(dr("PrintMarkStyle")) Then udtPrint.PrintMarkStyle = dr("PrintMarkStyle")
                    If Not DBNull.Value.Equals(dr("LineWidth")) Then udtPrint.LineWidth = dr("LineWidth")

                    If Not DBNull.Value.Equals(dr("YCFontName")) Then udtText.FontName = dr("YCFontName")
                    If Not DBNull.Value.Equals(dr("YCTextHeight")) Then udtText.TextHeight = dr("YCTextHeight")
                    If Not DBNull.Value.Equals(dr("YCTextAngle")) Then udtText.TextAngle = dr("YCTextAngle")

                    ' The colour is stored as one 32-bit ARGB integer. This matches the ToArgb
                    ' value that UpdateSettings writes.
                    If Not DBNull.Value.Equals(dr("YCTextColor")) Then udtText.TextColor = System.Drawing.Color.FromArgb(dr("YCTextColor"))

                    ' This value can be overwritten straight away, because LoadConfigSettings
                    ' later loads Config.WindowState into the same field whenever that column is
                    ' not null.
                    If Not DBNull.Value.Equals(dr("YCWindowState")) Then udtGlobal.WindowState = dr("YCWindowState")


                End If
            End If
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is shown and the method continues past End Try, so config loading and the
            ' defaults below still run.
            CustomBox(sProcName & " " & ex.Message, MsgBoxOk)

        Finally
            dt.Dispose()
            myConnection.Dispose()
        End Try
        ' Runs after the Settings read, and even when that read failed. Anything it loads into
        ' shared fields takes precedence.
        LoadConfigSettings()

        ' An empty or Nothing path, which VB string equality treats as "", falls back to a folder
        ' under gsSystemPath. So does the bare root of drive C in either letter case. For example,
        ' "c:\" becomes gsSystemPath & "\Patterns". Other drive roots such as "D:\" are kept.
        If udtGlobal.LastOpenPath = "" Or udtGlobal.LastOpenPath = "C:\" Or udtGlobal.LastOpenPath = "c:\" Then
            udtGlobal.LastOpenPath = gsSystemPath & "\Patterns"
        End If

        If udtGlobal.LastSavePath = "" Or udtGlobal.LastSavePath = "C:\" Or udtGlobal.LastSavePath = "c:\" Then
            udtGlobal.LastSavePath = gsSystemPath & "\Layouts"
        End If

        ' Only an exact zero is replaced. A negative width is left as it is.
        If udtPrint.LineWidth = 0 Then udtPrint.LineWidth = 1

        Obj.Layer = 0

        ' Fills udtDisplay from the primary monitor every time settings are loaded.
        Call GetScreenResolution()

        'set units here
        If udtGlobal.iUnits = unCM Then
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "cm"
            udtGlobal.sYdUnits = "m"
        Else
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "in"
            udtGlobal.sYdUnits = "yds"
        End If

    End Sub
    ''' <summary>
    ''' Writes back the paths, open-file state, text options, window state, units and the print
    ''' marks option. Skin and the other print options are not written by this statement.
    ''' </summary>
    Friend Sub UpdateSettings()
        Dim myConnection As New SqlCeConnection(gsChartsData)
        Dim myCommand As New SqlCeCommand
        Dim mySQL As String

        Try
            myCommand.Connection = myConnection
            myConnection.Open()
            ' This statement mixes named parameters with values concatenated straight into the
            ' SQL. TextAngle and TextHeight are formatted with InvariantCulture, so the decimal
            ' separator is always a dot whatever the user's locale. OpenYC and IsLayout are
            ' embedded inside quotes, so their string form is what gets stored. The row is found
            ' by ID 0.
            mySQL = "UPDATE Settings SET LastSavePath = @LastSavePath, LastOpenPath = @LastOpenPath, OpenYC = '" & udtGlobal.OpenYC & "', IsLayout = '" & udtGlobal.IsLayout & "', OpenStyleName = @OpenStyleName, YCTextColor = " & udtText.TextColor.ToArgb & ", YCTextAngle = " & udtText.TextAngle.ToString(Globalization.CultureInfo.InvariantCulture) & ", YCFontName = @YCFontName, YCTextHeight = " & udtText.TextHeight.ToString(Globalization.CultureInfo.InvariantCulture) & ", YCWindowState = " & udtGlobal.WindowState & ", Units = @Units, PrintMarks = @PrintMarks WHERE ID = " & 0
            myCommand.CommandText = mySQL
            ' If(x, "") replaces Nothing with an empty string, so each text parameter always
            ' carries a string value.
            myCommand.Parameters.AddWithValue("@LastSavePath", If(udtGlobal.LastSavePath, ""))
            myCommand.Parameters.AddWithValue("@LastOpenPath", If(udtGlobal.LastOpenPath, ""))
            myCommand.Parameters.AddWithValue("@OpenStyleName", If(udtGlobal.OpenStyleName, ""))
            myCommand.Parameters.AddWithValue("@YCFontName", If(udtText.FontName, ""))
            myCommand.Parameters.AddWithValue("@Units", udtGlobal.iUnits)
            myCommand.Parameters.AddWithValue("@PrintMarks", udtPrint.PrintMarks)
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            CustomBox(sProcName & " " & ex.Message, MsgBoxOk)
        Finally
            ' Closing in Finally releases the connection even when Open or ExecuteNonQuery throws.
            myConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Loads window geometry from the Config table and, for most programs, the reminder settings.
    ''' It then forces positions and sizes into usable ranges. The clamping lines are inside the Try
    ''' block, so an exception while reading skips them.
    ''' </summary>
    Friend Sub LoadConfigSettings()
        'use frmYardage to set these
        Dim myConnection As New SqlCeConnection(gsChartsData)
        Dim mySQL As String
        Dim dt As New DataTable
        Dim dr As DataRow

        Try
            mySQL = "SELECT * FROM Config"

            Dim da As New SqlCeDataAdapter(mySQL, myConnection)
            da.Fill(dt)

            If dt.Rows.Count <> 0 Then
                'there should ONLY be 1 row in the table so this should be skewed
                dr = dt.Rows(0) 'so just load 0 always
                If Not DBNull.Value.Equals(dr("WindowState")) Then udtGlobal.WindowState = dr("WindowState")
                If Not DBNull.Value.Equals(dr("formMainX")) Then udtGlobal.formMainPt.X = dr("formMainX")
                If Not DBNull.Value.Equals(dr("formMainY")) Then udtGlobal.formMainPt.Y = dr("formMainY")
                If Not DBNull.Value.Equals(dr("formMainWidth")) Then udtGlobal.formMainSize.Width = dr("formMainWidth")
                If Not DBNull.Value.Equals(dr("formMainHeight")) Then udtGlobal.formMainSize.Height = dr("formMainHeight")
                If Not DBNull.Value.Equals(dr("formHelpX")) Then udtGlobal.formHelpPt.X = dr("formHelpX")
                If Not DBNull.Value.Equals(dr("formHelpY")) Then udtGlobal.formHelpPt.Y = dr("formHelpY")
                If Not DBNull.Value.Equals(dr("formHelpWidth")) Then udtGlobal.formHelpSize.Width = dr("formHelpWidth")
                If Not DBNull.Value.Equals(dr("formHelpHeight")) Then udtGlobal.formHelpSize.Height = dr("formHelpHeight")
                If Not DBNull.Value.Equals(dr("formDockerX")) Then udtGlobal.formDockerPt.X = dr("formDockerX")
                If Not DBNull.Value.Equals(dr("formDockerY")) Then udtGlobal.formDockerPt.Y = dr("formDockerY")
                If Not DBNull.Value.Equals(dr("formTextX")) Then udtGlobal.formTextPt.X = dr("formTextX")
                If Not DBNull.Value.Equals(dr("formTextY")) Then udtGlobal.formTextPt.Y = dr("formTextY")
                ' For WTD8 and CV8 the reminder fields are not read, so they keep whatever values
                ' they already held.
                If udtGlobal.Program <> "WTD8" And udtGlobal.Program <> "CV8" Then
                    If Not DBNull.Value.Equals(dr("SaveFiles")) Then udtReminders.SaveFiles = dr("SaveFiles")
                    If Not DBNull.Value.Equals(dr("PrintMarks")) Then udtReminders.PrintMarks = dr("PrintMarks")
                    If Not DBNull.Value.Equals(dr("PrintPDF")) Then udtReminders.PrintPDF = dr("PrintPDF")
                    If Not DBNull.Value.Equals(dr("Reminder1")) Then udtReminders.RemOn1 = dr("Reminder1")
                    If Not DBNull.Value.Equals(dr("Reminder2")) Then udtReminders.RemOn2 = dr("Reminder2")
                    If Not DBNull.Value.Equals(dr("Reminder3")) Then udtReminders.RemOn3 = dr("Reminder3")
                    If Not DBNull.Value.Equals(dr("Reminder4")) Then udtReminders.RemOn4 = dr("Reminder4")
                    If Not DBNull.Value.Equals(dr("Reminder5")) Then udtReminders.RemOn5 = dr("Reminder5")
                    If Not DBNull.Value.Equals(dr("RemShow1")) Then udtReminders.RemShow1 = dr("RemShow1")
                    If Not DBNull.Value.Equals(dr("RemShow2")) Then udtReminders.RemShow2 = dr("RemShow2")
                    If Not DBNull.Value.Equals(dr("RemShow3")) Then udtReminders.RemShow3 = dr("RemShow3")
                    If Not DBNull.Value.Equals(dr("RemShow4")) Then udtReminders.RemShow4 = dr("RemShow4")
                    If Not DBNull.Value.Equals(dr("RemShow5")) Then udtReminders.RemShow5 = dr("RemShow5")
                    If Not DBNull.Value.Equals(dr("RemText1")) Then udtReminders.RemText1 = dr("RemText1")
                    If Not DBNull.Value.Equals(dr("RemText2")) Then udtReminders.RemText2 = dr("RemText2")
                    If Not DBNull.Value.Equals(dr("RemText3")) Then udtReminders.RemText3 = dr("RemText3")
                    If Not DBNull.Value.Equals(dr("RemText4")) Then udtReminders.RemText4 = dr("RemText4")
                    If Not DBNull.Value.Equals(dr("RemText5")) Then udtReminders.RemText5 = dr("RemText5")
                End If
            End If

            ' This runs whether or not a Config row was found, and it overrides any SaveFiles and
            ' PrintMarks values just loaded.
            If Not gbRetailMode Then
                'outside retail mode these reminders stay off
                udtReminders.SaveFiles = False
                udtReminders.PrintMarks = False
            End If

            ' Negative coordinates reset to 200. Sizes of 200 or less reset to fixed defaults. For
            ' example, a stored main width of 150 becomes 1300, while 201 is kept. Positions are
            ' checked only for being negative, so a positive position beyond the screen edge is
            ' left unchanged.
            If udtGlobal.formMainPt.X < 0 Then udtGlobal.formMainPt.X = 200
            If udtGlobal.formMainPt.Y < 0 Then udtGlobal.formMainPt.Y = 200
            If udtGlobal.formMainSize.Width <= 200 Then udtGlobal.formMainSize.Width = 1300
            If udtGlobal.formMainSize.Height <= 200 Then udtGlobal.formMainSize.Height = 900

            If udtGlobal.formHelpPt.X < 0 Then udtGlobal.formHelpPt.X = 200
            If udtGlobal.formHelpPt.Y < 0 Then udtGlobal.formHelpPt.Y = 200
            If udtGlobal.formHelpSize.Width <= 200 Then udtGlobal.formHelpSize.Width = 1000
            If udtGlobal.formHelpSize.Height <= 200 Then udtGlobal.formHelpSize.Height = 800

            If udtGlobal.formDockerPt.X < 0 Then udtGlobal.formDockerPt.X = 200
            If udtGlobal.formDockerPt.Y < 0 Then udtGlobal.formDockerPt.Y = 200

            If udtGlobal.formTextPt.X < 0 Then udtGlobal.formTextPt.X = 200
            If udtGlobal.formTextPt.Y < 0 Then udtGlobal.formTextPt.Y = 200

            ' The tape-measure position is not read from Config here, so this only clamps whatever
            ' value the field already holds.
            If udtGlobal.formTapeMeasPt.X < 0 Then udtGlobal.formTapeMeasPt.X = 200
            If udtGlobal.formTapeMeasPt.Y < 0 Then udtGlobal.formTapeMeasPt.Y = 200

            'convert main screen Point
            udtGlobal.formMainSize = New Size(udtGlobal.formMainSize.Width, udtGlobal.formMainSize.Height)
            ' The rebuilt Point and Size hold the same components that were clamped above.
            udtGlobal.formMainPt = New Point(udtGlobal.formMainPt.X, udtGlobal.formMainPt.Y)
            'convert help screen Point
            udtGlobal.formHelpSize = New Size(udtGlobal.formHelpSize.Width, udtGlobal.formHelpSize.Height)
            udtGlobal.formHelpPt = New Point(udtGlobal.formHelpPt.X, udtGlobal.formHelpPt.Y)


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Failures here go through GeneralError rather than the message box used by
            ' LoadSettings.
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
            myConnection.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Copies the main form's current state into udtGlobal, then writes the window state and the
    ''' docker and text-marker positions to Config row ID 0.
    ''' </summary>
    Friend Sub UpdateConfigSettings()
        Dim myConnection As New SqlCeConnection(gsChartsData)
        Dim myCommand As New SqlCeCommand
        Dim mySQL As String

        'the docker location is saved here since
        'you are not supposed to be able to move either dielines or text markers
        udtGlobal.WindowState = frmYardage.WindowState
        ' The main form's size and location are captured in memory only. The UPDATE below does not
        ' write them to Config.
        udtGlobal.formMainSize.Width = frmYardage.Width
        udtGlobal.formMainSize.Height = frmYardage.Height
        udtGlobal.formMainPt.X = frmYardage.Location.X
        udtGlobal.formMainPt.Y = frmYardage.Location.Y
        Try
            myCommand.Connection = myConnection
            myConnection.Open()
            ' All values are integers concatenated directly into the SQL, so no locale formatting
            ' is involved.
            mySQL = "UPDATE Config SET WindowState = " & udtGlobal.WindowState & ", formDockerX = " & udtGlobal.formDockerPt.X & ", formDockerY = " & udtGlobal.formDockerPt.Y & ", formTextX = " & udtGlobal.formTextPt.X & ", formTextY = " & udtGlobal.formTextPt.Y & " WHERE ID = " & 0
            myCommand.CommandText = mySQL
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            myConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The path and file name are joined with no separator, so sPathName must already end with a
    ''' backslash. For example, "Layouts\" &amp; "Front" gives "Layouts\Front".
    ''' </summary>
    Friend Sub UpdateYCLastSavedFile(ByVal sPathName As String, ByVal sFileName As String)
        'keep the last saved file in the Config table

        Dim myConnection As New SqlCeConnection(gsChartsData)
        Dim myCommand As New SqlCeCommand
        Dim mySQL As String

        Try
            myCommand.Connection = myConnection
            myConnection.Open()
            mySQL = "UPDATE Config SET YCLastSavedFile1 = @YCLastSavedFile1 WHERE ID = " & 0
            myCommand.CommandText = mySQL
            myCommand.Parameters.AddWithValue("@YCLastSavedFile1", sPathName & sFileName)
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            myConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies columns Recent1 to Recent20 into gsRecentFiles slots 0 to 19. Null columns leave the
    ''' existing slot value, and when there is no row with ID 0 the array is not touched at all.
    ''' </summary>
    Friend Sub GetRecentFiles()
        'read the list of recent files from the YCRecentFiles table

        Dim myConnection As New SqlCeConnection(gsChartsData)
        Dim mySQL As String
        Dim dt As New DataTable
        Dim dr As DataRow

        Try
            mySQL = "SELECT * FROM YCRecentFiles WHERE ID = 0"

            Dim da As New SqlCeDataAdapter(mySQL, myConnection)
            da.Fill(dt)

            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                If Not DBNull.Value.Equals(dr("Recent1")) Then gsRecentFiles(0) = dr("Recent1")
                If Not DBNull.Value.Equals(dr("Recent2")) Then gsRecentFiles(1) = dr("Recent2")
                If Not DBNull.Value.Equals(dr("Recent3")) Then gsRecentFiles(2) = dr("Recent3")
                If Not DBNull.Value.Equals(dr("Recent4")) Then gsRecentFiles(3) = dr("Recent4")
                If Not DBNull.Value.Equals(dr("Recent5")) Then gsRecentFiles(4) = dr("Recent5")
                If Not DBNull.Value.Equals(dr("Recent6")) Then gsRecentFiles(5) = dr("Recent6")
                If Not DBNull.Value.Equals(dr("Recent7")) Then gsRecentFiles(6) = dr("Recent7")
                If Not DBNull.Value.Equals(dr("Recent8")) Then gsRecentFiles(7) = dr("Recent8")
                If Not DBNull.Value.Equals(dr("Recent9")) Then gsRecentFiles(8) = dr("Recent9")
                If Not DBNull.Value.Equals(dr("Recent10")) Then gsRecentFiles(9) = dr("Recent10")
                If Not DBNull.Value.Equals(dr("Recent11")) Then gsRecentFiles(10) = dr("Recent11")
                If Not DBNull.Value.Equals(dr("Recent12")) Then gsRecentFiles(11) = dr("Recent12")
                If Not DBNull.Value.Equals(dr("Recent13")) Then gsRecentFiles(12) = dr("Recent13")
                If Not DBNull.Value.Equals(dr("Recent14")) Then gsRecentFiles(13) = dr("Recent14")
                If Not DBNull.Value.Equals(dr("Recent15")) Then gsRecentFiles(14) = dr("Recent15")
                If Not DBNull.Value.Equals(dr("Recent16")) Then gsRecentFiles(15) = dr("Recent16")
                If Not DBNull.Value.Equals(dr("Recent17")) Then gsRecentFiles(16) = dr("Recent17")
                If Not DBNull.Value.Equals(dr("Recent18")) Then gsRecentFiles(17) = dr("Recent18")
                If Not DBNull.Value.Equals(dr("Recent19")) Then gsRecentFiles(18) = dr("Recent19")
                If Not DBNull.Value.Equals(dr("Recent20")) Then gsRecentFiles(19) = dr("Recent20")
            End If
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
            myConnection.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds sFileName to the 20-slot recent list if it is not already there, then writes all 20
    ''' slots back to row ID 0.
    ''' </summary>
    Friend Sub WriteRecentFiles(ByVal sFileName As String)
        'keep a list of recent files in the YCRecentFiles table

        Dim myConnection As New SqlCeConnection(gsChartsData)
        Dim myCommand As New SqlCeCommand
        Dim mySQL As String
        Dim i As Integer, j As Integer
        Dim bFound As Boolean = False

        'check whether the file is already in the list
        For i = 0 To 19
            ' The match is an exact, case-sensitive string comparison. An empty sFileName matches
            ' any empty or Nothing slot, so it is never added.
            If sFileName = gsRecentFiles(i) Then
                bFound = True
                Exit For
            End If
        Next i
        ' The list never shifts; a new name goes into the first empty slot. Trace with slots 0 to
        ' 4 filled: at j = 4, slot 4 is full and slot 5 is empty, so slot 5 gets the name. With
        ' all 20 slots full, the loop reaches j = 18 and overwrites slot 19. From then on, each
        ' new name replaces the last entry.
        If bFound = False Then
            For j = 0 To 18
                If gsRecentFiles(j) = "" Or gsRecentFiles(j) Is Nothing Then
                    gsRecentFiles(j) = sFileName
                    Exit For
                ElseIf gsRecentFiles(j + 1) = "" Or gsRecentFiles(j + 1) Is Nothing Then
                    gsRecentFiles(j + 1) = sFileName
                    Exit For
                ElseIf j + 1 = 19 Then
                    gsRecentFiles(j + 1) = sFileName
                    Exit For
                End If
            Next
        End If

        ' The database write happens even when the name was already in the list, in which case the
        ' same 20 values are stored again.
        Try
            myCommand.Connection = myConnection
            myConnection.Open()
            mySQL = "UPDATE YCRecentFiles SET Recent1 = @Recent1, Recent2 = @Recent2, Recent3 = @Recent3, Recent4 = @Recent4, Recent5 = @Recent5, Recent6 = @Recent6, Recent7 = @Recent7, Recent8 = @Recent8, Recent9 = @Recent9, Recent10 = @Recent10, Recent11 = @Recent11, Recent12 = @Recent12, Recent13 = @Recent13, Recent14 = @Recent14, Recent15 = @Recent15, Recent16 = @Recent16, Recent17 = @Recent17, Recent18 = @Recent18, Recent19 = @Recent19, Recent20 = @Recent20 WHERE ID = 0"
            myCommand.CommandText = mySQL
            For i = 0 To 19
                ' The parameter names "@Recent1" to "@Recent20" are built from the loop index and
                ' match the placeholders in the SQL. Nothing slots are sent as empty strings.
                myCommand.Parameters.AddWithValue("@Recent" & (i + 1), If(gsRecentFiles(i), ""))
            Next i
            myCommand.ExecuteNonQuery()

        Catch ex As Exception

            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            myConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Maps a garment-type constant to its display label. The labels for gtTop and gtPants also
    ''' depend on udtGlobal.Program. Any unrecognised value returns the same label as gtSloper.
    ''' </summary>
    Friend Function GetGarmentTypeName(ByVal iGarmentType As Integer) As String

        'return the display name of the garment type

        Select Case iGarmentType
            Case gtTop
                Select Case udtGlobal.Program
                    Case "PMC8", "PMK8"
                        GetGarmentTypeName = "Tops"
                    Case "PMT8"
                        GetGarmentTypeName = "Shirts"
                    Case Else
                        GetGarmentTypeName = "Blouses"
                End Select
                Exit Function

            Case gtSloper
                GetGarmentTypeName = "Fit Garments"
                Exit Function

            Case gtDress
                GetGarmentTypeName = "Dresses"
                Exit Function

            Case gtJacket
                GetGarmentTypeName = "Jackets"
                Exit Function

            Case gtJumpsuit
                GetGarmentTypeName = "Jumpsuits"
                Exit Function

            Case gtPants
                Select Case udtGlobal.Program
                    Case "PMV8"
                        GetGarmentTypeName = "Pants/Skirts"
                    Case Else
                        GetGarmentTypeName = "Pants"
                End Select
                Exit Function

            Case gtSheath
                GetGarmentTypeName = "Sheaths"
                Exit Function

            Case gtSkirt
                GetGarmentTypeName = "Skirts"
                Exit Function

            Case gtFoundation
                GetGarmentTypeName = "Foundation"
                Exit Function

            Case gtActivewear
                GetGarmentTypeName = "Activewear"
                Exit Function

            Case gtInfants
                GetGarmentTypeName = "Infants"
                Exit Function

            Case gtSwimwear
                GetGarmentTypeName = "Swimwear"
                Exit Function

            Case gtAccessories
                GetGarmentTypeName = "Accessories"
                Exit Function

            Case Else
                GetGarmentTypeName = "Fit Garments"
                Exit Function
        End Select

    End Function
    ''' <summary>
    ''' Screen.Bounds is the full monitor area, including space taken by the taskbar. Only the
    ''' primary monitor is measured, even on multi-monitor systems.
    ''' </summary>
    Friend Sub GetScreenResolution()
        'Get the size of the primary monitor used to construct the display and graphics contraints
        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height
    End Sub
End Module
