' Upgrades an older version's charts database, and its photos database, to the version 8 layout.
' FieldUpdate drives the whole run: it backs up the current charts file, copies the older
' databases into gsNewDBPath under version 8 names, and for version 6 sources converts the file
' format and strips the charts tables out of the photos copy. Each AddNew...Fields routine fills a
' DataTable from SELECT * only to read its column list, then issues ALTER TABLE for each column it
' did not find, so a rerun adds nothing twice. Schema statements go through ExecuteSQLStmt, which
' repoints the shared Conn at whatever database it is given, so Conn, cmd, sql and sPKINdex carry
' state from one call to the next.
Imports System.IO
Imports System.Data.SqlServerCe 'required for SQL

Module modFieldUpdate
    ''' <summary>
    ''' Shared by ExecuteSQLStmt and CreateNewPEStylesTable. It starts on gsChartsTO as that value
    ''' stood when the module's fields were initialized, but ExecuteSQLStmt rewrites
    ''' ConnectionString on every call, so CreateNewPEStylesTable opens whichever database the last
    ''' ExecuteSQLStmt call targeted. ReadOnly fixes only the object reference, not its settings.
    ''' </summary>
    Private ReadOnly Conn As New SqlCeConnection(gsChartsTO)
    ''' <summary>
    ''' Replaced by a new command on every ExecuteSQLStmt call; the routines that declare their own
    ''' local cmd do not touch this one.
    ''' </summary>
    Private cmd As New SqlCeCommand

    ''' <summary>
    ''' Holds the statement being built by the AddNew and Delete routines before it goes to
    ''' ExecuteSQLStmt; each routine overwrites it, so nothing read from it lasts beyond one call.
    ''' </summary>
    Dim sql As String
    Dim sSourceDB As String
    ''' <summary>
    ''' Primary key constraint name returned by GetPKIndex, reused by each routine that drops a
    ''' Program column.
    ''' </summary>
    Dim sPKINdex As String

    ''' <summary>
    ''' Photos database connection string, the default target of CheckForTable and the target of
    ''' DeleteDBTable. It is built from gsNewDBPath once, when the module's fields initialize, so
    ''' later changes to gsNewDBPath, including any made while FieldUpdate runs, are not seen here.
    ''' </summary>
    Private ReadOnly sPhotosDB As String = "Data Source=" & gsNewDBPath & "PM8Photos.sdf"

    ''' <summary>
    ''' Runs the upgrade in a fixed order: back up, copy, version 6 format conversion and cleanup,
    ''' add missing columns, version 6 Program removal, StylePhotos drop, PEStyles creation,
    ''' GarmentType rewrite, then a final Config write. Only an iVersionFrom of 6 takes the two
    ''' version-checked branches.
    ''' </summary>
    Friend Sub FieldUpdate()
        Call LoadConfigSettings()

        'First, backup the production database
        Dim sFROM As String = gsNewDBPath & udtGlobal.Program & "Charts.sdf"
        Dim sTO As String = gsSystemPath & "\" & "BackUp\" & udtGlobal.Program & "Charts.sdf"
        ' The backup runs before CopyDatabases deletes and replaces files in gsNewDBPath. It is
        ' not inside a Try, so a failing copy, for instance when the BackUp folder does not exist,
        ' leaves FieldUpdate before any upgrade step. With no source file there is no backup and
        ' the upgrade carries on.
        If File.Exists(sFROM) Then
            File.Copy(sFROM, sTO, True)
        End If

        ' Leaves fresh version 8 copies of the charts and photos databases in gsNewDBPath for
        ' every later step to alter.
        Call CopyDatabases()

        If udtGlobal.iVersionFrom = 6 Then
            'Take care of BLOB fields *****************************************************************************
            Call UpgradeV6DB()
            ' The version 6 photos copy is a whole charts database, so DeleteDBTable drops its
            ' charts tables and leaves StylePhotos in place.
            Call DeleteDBTable()
        End If

        'next add any new fields and tables
        Call AddNewConfigSettingsFields()
        Call AddNewSettingsFields()
        Call AddNewMeasurementsFields()
        Call AddNewStyleFields()
        Call AddNewStyleTextFields()
        Call AddNewStyleSettingsFields()
        Call AddNewChartsFields()
        Call AddNewFitDefaultsFields()
        Call AddNewDesignDefaultsFields()

        ' Version 6 only: removes Program from StyleSettings2 and from StylePhotos and their keys,
        ' then drops StylePhotos through the charts connection.
        If udtGlobal.iVersionFrom = 6 Then
            Call AddNewStyleSettings2Fields()
            Call AddNewStylePhotosFields()

            'Get rid of PM6 style photos *****************************************************************************
            Call DeleteStylePhotosTable()
        End If

        'Last, take care of code changes that require creating new tables
        If CheckForTable("PEStyles", gsChartsTO) = False Then
            ' CheckForTable also returns False on a lookup error; in that case CREATE TABLE still
            ' runs, and if it fails the error is logged by CreateNewPEStylesTable.
            Call CreateNewPEStylesTable()
        End If
        ' Only when ProgramFlag is 1 are stored GarmentType values of 14 rewritten to 21 in
        ' StyleOptions, StyleSettings, StyleSettings2 and StyleText.
        If udtGlobal.ProgramFlag = 1 Then
            Call FixStylesGarmentType()
        End If

        'Finally, save config settings
        Call UpdateConfigSettings()
    End Sub


    ''' <summary>
    ''' Source names are built from ProgramAbbr and iVersionFrom, and target names use a fixed 8:
    ''' with ProgramAbbr "XY" and iVersionFrom 7, gsPathFROM\Databases\XY7Charts.sdf is copied to
    ''' XY8Charts.sdf in gsNewDBPath. The photos target is always PM8Photos.sdf. Errors are logged
    ''' through GeneralError and FieldUpdate continues with the next step.
    ''' </summary>
    Friend Sub CopyDatabases()
        Try
            ' Then copy the vendor's databases to the SystemData folder
            Dim sPathFrom As String = gsPathFROM & "\" & "Databases\"
            Dim sDBFrom As String = udtGlobal.ProgramAbbr & udtGlobal.iVersionFrom & "Charts.sdf"
            Dim sDBTO As String = udtGlobal.ProgramAbbr & "8Charts.sdf"
            Dim sChartsFrom As String = sPathFrom & sDBFrom
            Dim sPhotosFrom As String = ""
            Dim sFile As String
            sFile = gsNewDBPath & udtGlobal.ProgramAbbr & "8Charts.sdf"
            ' Existing version 8 files are deleted first, so when a source file is absent the
            ' target is simply missing rather than left over from an earlier run.
            If File.Exists(sFile) Then
                Kill(sFile)
            End If
            sFile = gsNewDBPath & "PM8Photos.sdf"
            If File.Exists(sFile) Then
                Kill(sFile)
            End If
            If File.Exists(sChartsFrom) Then
                File.Copy(sChartsFrom, gsNewDBPath & sDBTO, True)
            End If

            'For PM6, the photos come from the charts file
            If udtGlobal.iVersionFrom = 6 Then
                ' For version 6 the photos database starts as a full copy of the charts file;
                ' DeleteDBTable later removes the non-photo tables from it.
                sPhotosFrom = sChartsFrom
            Else
                ' Every version other than 6 takes PM7Photos.sdf from the same Databases folder,
                ' whatever the value of iVersionFrom.
                sPhotosFrom = sPathFrom & "PM7Photos.sdf"
            End If
            If File.Exists(sPhotosFrom) Then
                File.Copy(sPhotosFrom, gsNewDBPath & "PM8Photos.sdf", True)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fill reads every Config row only to learn the column list. The columns come from the result
    ''' schema, so an empty table still reports them. A udtGlobal window position or size default is
    ''' set only for a column that had to be added; for columns already present udtGlobal keeps
    ''' whatever it already holds. UpdateConfigSettings then writes all of these values to the row
    ''' with ID 0.
    ''' </summary>
    Private Sub AddNewConfigSettingsFields()
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the settings fields for version 8
            sSQLStmt = "SELECT * FROM Config"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new fields in version 7
            If sDesignDefaults.Columns("formMainX") Is Nothing Then
                ' Example: a Config table lacking formMainX and formMainY gets both columns,
                ' udtGlobal.formMainPt becomes (500, 200), and the UPDATE below stores those two
                ' numbers in row ID 0.
                sql = "ALTER TABLE Config ADD formMainX INT NULL"
                udtGlobal.formMainPt.X = 500
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formMainY") Is Nothing Then
                sql = "ALTER TABLE Config ADD formMainY INT NULL"
                udtGlobal.formMainPt.Y = 200
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formHelpX") Is Nothing Then
                sql = "ALTER TABLE Config ADD formHelpX INT NULL"
                udtGlobal.formHelpPt.X = 600
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formHelpY") Is Nothing Then
                sql = "ALTER TABLE Config ADD formHelpY INT NULL"
                udtGlobal.formHelpPt.Y = 225
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            If sDesignDefaults.Columns("formMainWidth") Is Nothing Then
                sql = "ALTER TABLE Config ADD formMainWidth INT NULL"
                udtGlobal.formMainSize.Width = 1280
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formMainHeight") Is Nothing Then
                sql = "ALTER TABLE Config ADD formMainHeight INT NULL"
                udtGlobal.formMainSize.Height = 720
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formHelpWidth") Is Nothing Then
                sql = "ALTER TABLE Config ADD formHelpWidth INT NULL"
                udtGlobal.formHelpSize.Width = 1000
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formHelpHeight") Is Nothing Then
                sql = "ALTER TABLE Config ADD formHelpHeight INT NULL"
                udtGlobal.formHelpSize.Height = 700
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            If sDesignDefaults.Columns("formDockerX") Is Nothing Then
                sql = "ALTER TABLE Config ADD formDockerX INT NULL"
                udtGlobal.formDockerPt.X = 200
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formDockerY") Is Nothing Then
                sql = "ALTER TABLE Config ADD formDockerY INT NULL"
                udtGlobal.formDockerPt.Y = 200
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formTextX") Is Nothing Then
                sql = "ALTER TABLE Config ADD formTextX INT NULL"
                udtGlobal.formTextPt.X = 200
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formTextY") Is Nothing Then
                sql = "ALTER TABLE Config ADD formTextY INT NULL"
                udtGlobal.formTextPt.Y = 200
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formTapeMeasX") Is Nothing Then
                sql = "ALTER TABLE Config ADD formTapeMeasX INT NULL"
                udtGlobal.formTapeMeasPt.X = 200
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("formTapeMeasY") Is Nothing Then
                sql = "ALTER TABLE Config ADD formTapeMeasY INT NULL"
                udtGlobal.formTapeMeasPt.Y = 200
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            ' Writes the defaults as soon as the columns exist. FieldUpdate calls
            ' UpdateConfigSettings again at the end, so in a normal run the row is written twice.
            ' If any ALTER failed, this UPDATE names a column that does not exist, and its error
            ' is logged.
            Call UpdateConfigSettings()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes all fifteen window values held in udtGlobal into the single Config row whose ID is 0,
    ''' using its own connection rather than the shared Conn. It sets every column unconditionally,
    ''' so every column must already exist. A Config table with no ID 0 row is updated in zero rows,
    ''' with no error.
    ''' </summary>
    Private Sub UpdateConfigSettings()
        'update the new config fields

        Dim oConn As New SqlCeConnection(gsChartsTO)
        Dim cmd As New SqlCeCommand
        Try
            Dim sSQLStmt As String
            cmd.Connection = oConn
            oConn.Open()

            sSQLStmt = "UPDATE Config SET formDockerX = '" & udtGlobal.formDockerPt.X &
                "', formDockerY = " & udtGlobal.formDockerPt.Y &
                ", formTextX = " & udtGlobal.formTextPt.X &
                ", formTextY = " & udtGlobal.formTextPt.Y &
                ", formTapeMeasX = " & udtGlobal.formTapeMeasPt.X &
                ", formTapeMeasY = " & udtGlobal.formTapeMeasPt.Y &
                ", formMainX = " & udtGlobal.formMainPt.X &
                ", formMainY = " & udtGlobal.formMainPt.Y &
                ", formMainWidth = " & udtGlobal.formMainSize.Width &
                ", formMainHeight = " & udtGlobal.formMainSize.Height &
                ", formHelpX = " & udtGlobal.formHelpPt.X &
                ", formHelpY = " & udtGlobal.formHelpPt.Y &
                ", formHelpWidth = " & udtGlobal.formHelpSize.Width &
                ", formHelpHeight = " & udtGlobal.formHelpSize.Height &
                ", WindowState = " & udtGlobal.WindowState &
                " WHERE ID = " & 0

            cmd.CommandText = sSQLStmt
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            oConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds six Settings columns where absent. Only PrintSquare also sets a udtGlobal value, True.
    ''' Existing rows get NULL in each new column because nothing here writes to them.
    ''' </summary>
    Private Sub AddNewSettingsFields()
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the settings fields for version 8
            sSQLStmt = "SELECT * FROM Settings"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new field Upgraded
            If sDesignDefaults.Columns("Upgraded") Is Nothing Then
                sql = "ALTER TABLE Settings ADD Upgraded BIT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field Language
            If sDesignDefaults.Columns("Language") Is Nothing Then
                sql = "ALTER TABLE Settings ADD Language NVARCHAR(50) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field PrintSquare
            If sDesignDefaults.Columns("PrintSquare") Is Nothing Then
                sql = "ALTER TABLE Settings ADD PrintSquare BIT NULL"
                udtGlobal.PrintSquare = True
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field ShowSuperTips
            If sDesignDefaults.Columns("ShowSuperTips") Is Nothing Then
                sql = "ALTER TABLE Settings ADD ShowSuperTips BIT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field InterfaceStyle
            If sDesignDefaults.Columns("InterfaceStyle") Is Nothing Then
                sql = "ALTER TABLE Settings ADD InterfaceStyle INT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field DefaultUserStyle
            If sDesignDefaults.Columns("DefaultUserStyle") Is Nothing Then
                sql = "ALTER TABLE Settings ADD DefaultUserStyle NVARCHAR(100) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure Charts has a ChartType column. AddNewChartsFields reads Charts again later for
    ''' Gender and the Program key, so between them the two routines make all the Charts changes.
    ''' </summary>
    Private Sub AddNewMeasurementsFields()
        'add field to Charts table for Version 6
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the Charts fields for version 8
            sSQLStmt = "SELECT * FROM Charts"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new field ChartType
            If sDesignDefaults.Columns("ChartType") Is Nothing Then
                sql = "ALTER TABLE Charts ADD ChartType INT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds nine StyleOptions columns as needed. Then, for version 6 sources only, it removes
    ''' Program from the table and from its key.
    ''' </summary>
    Private Sub AddNewStyleFields()
        ' add new fields to StyleOptions table for Version 6
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the StyleOptions fields for version 8
            sSQLStmt = "SELECT * FROM StyleOptions"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new fields in version 8
            If sDesignDefaults.Columns("CollectionName") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD CollectionName NVARCHAR(100) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("CollectionDescription") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD CollectionDescription NVARCHAR(100) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("IsCollectionStyle") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD IsCollectionStyle BIT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("NeckFinish") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD NeckFinish INT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("CorsetTabStyle") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD CorsetTabStyle INT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("SleeveTreatment") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD SleeveTreatment INT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("TrimType") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD TrimType INT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("CircleType") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD CircleType INT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("ShelfBra") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD ShelfBra BIT"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If udtGlobal.iVersionFrom = 6 Then
                ' delete program from key
                If sDesignDefaults.Columns("Program") IsNot Nothing Then
                    ' The primary key constraint is dropped first because a column that belongs to
                    ' the key cannot be dropped while the constraint exists. Nothing in this
                    ' module recreates a key, so afterwards StyleOptions has none.
                    sPKINdex = GetPKIndex("StyleOptions")
                    sql = "ALTER TABLE StyleOptions DROP CONSTRAINT " & sPKINdex
                    Call ExecuteSQLStmt(sql, gsChartsTO)
                    ' ExecuteSQLStmt logs its own SQL errors, so this DROP COLUMN is still
                    ' attempted even when the DROP CONSTRAINT above failed.
                    sql = "ALTER TABLE StyleOptions DROP COLUMN Program"
                    Call ExecuteSQLStmt(sql, gsChartsTO)
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as AddNewStyleFields and adds seven NVARCHAR(20) columns. Some are
    ''' named differently from the matching StyleOptions columns: CorsetTabs against CorsetTabStyle,
    ''' and TrimStyle against TrimType.
    ''' </summary>
    Private Sub AddNewStyleTextFields()
        ' add new fields to StyleText table for Version 6
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the StyleText fields for version 8
            sSQLStmt = "SELECT * FROM StyleText"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new fields in version 8
            If sDesignDefaults.Columns("NeckFinish") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD NeckFinish NVARCHAR(20) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("CorsetTabs") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD CorsetTabs NVARCHAR(20) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("SleeveTreatment") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD SleeveTreatment NVARCHAR(20) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("TrimStyle") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD TrimStyle NVARCHAR(20) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("CircleType") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD CircleType NVARCHAR(20) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("BWaistShape") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD BWaistShape NVARCHAR(20) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("FWaistShape") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD FWaistShape NVARCHAR(20) NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If udtGlobal.iVersionFrom = 6 Then
                ' delete program from key
                If sDesignDefaults.Columns("Program") IsNot Nothing Then
                    ' Same order as for StyleOptions: drop the key constraint, then the column.
                    sPKINdex = GetPKIndex("StyleText")
                    sql = "ALTER TABLE StyleText DROP CONSTRAINT " & sPKINdex
                    Call ExecuteSQLStmt(sql, gsChartsTO)
                    sql = "ALTER TABLE StyleText DROP COLUMN Program"
                    Call ExecuteSQLStmt(sql, gsChartsTO)
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds seven StyleSettings columns: six FLOAT and ZipperType as INT. PantHemMove and NeckSplit
    ''' are also added to FitDefaults by AddNewFitDefaultsFields.
    ''' </summary>
    Private Sub AddNewStyleSettingsFields()
        ' add new fields to tableStyleSettings for Version 6
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the DesignDefaults fields for version 8
            sSQLStmt = "SELECT * FROM StyleSettings"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new field TorsoCir
            If sDesignDefaults.Columns("TorsoCir") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD TorsoCir FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field BodiceGathers
            If sDesignDefaults.Columns("BodiceGathers") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD BodiceGathers FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field ZipperType
            If sDesignDefaults.Columns("ZipperType") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD ZipperType INT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field PantHemMove
            If sDesignDefaults.Columns("PantHemMove") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD PantHemMove FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            'Check for new field ShortsInseamLength
            If sDesignDefaults.Columns("ShortsInseamLength") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD ShortsInseamLength FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            'Check for new field NeckSplit
            If sDesignDefaults.Columns("NeckSplit") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD NeckSplit FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            'Check for new field BeltWidth
            If sDesignDefaults.Columns("BeltWidth") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD BeltWidth FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            If udtGlobal.iVersionFrom = 6 Then
                ' delete program from key
                If sDesignDefaults.Columns("Program") IsNot Nothing Then
                    sPKINdex = GetPKIndex("StyleSettings")
                    sql = "ALTER TABLE StyleSettings DROP CONSTRAINT " & sPKINdex
                    Call ExecuteSQLStmt(sql, gsChartsTO)
                    sql = "ALTER TABLE StyleSettings DROP COLUMN Program"
                    Call ExecuteSQLStmt(sql, gsChartsTO)
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds no columns. It only strips Program from StyleSettings2 and its key when that column
    ''' exists, and FieldUpdate calls it only for version 6 sources.
    ''' </summary>
    Private Sub AddNewStyleSettings2Fields()
        ' add new fields to tableStyleSettings for Version 6
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the DesignDefaults fields for version 8
            sSQLStmt = "SELECT * FROM StyleSettings2"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            If sDesignDefaults.Columns("Program") IsNot Nothing Then
                sPKINdex = GetPKIndex("StyleSettings2")
                sql = "ALTER TABLE StyleSettings2 DROP CONSTRAINT " & sPKINdex
                Call ExecuteSQLStmt(sql, gsChartsTO)
                sql = "ALTER TABLE StyleSettings2 DROP COLUMN Program"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            ' delete program from key
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reads StylePhotos from the PM8Photos.sdf under gsSystemPath\Databases, a path that can
    ''' differ from the gsNewDBPath used by the module field sPhotosDB. Inside this routine the
    ''' local variable hides that field. Both ALTERs go to that same database, which also leaves the
    ''' shared Conn pointed at it.
    ''' </summary>
    Private Sub AddNewStylePhotosFields()
        ' add new fields to StylePhotos table for Version 6
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable
        Dim sPhotosDB As String = "Data Source=" & gsSystemPath & "\Databases\" & "PM8Photos.sdf"

        Try
            'Get the StylePhotos fields for version 6
            sSQLStmt = "SELECT * FROM StylePhotos"
            Dim da As New SqlCeDataAdapter(sSQLStmt, sPhotosDB)
            da.Fill(sDesignDefaults)

            ' delete program from key
            If sDesignDefaults.Columns("Program") IsNot Nothing Then
                sPKINdex = GetPKIndex("StylePhotos")
                sql = "ALTER TABLE StylePhotos DROP CONSTRAINT " & sPKINdex
                Call ExecuteSQLStmt(sql, sPhotosDB)
                sql = "ALTER TABLE StylePhotos DROP COLUMN Program"
                Call ExecuteSQLStmt(sql, sPhotosDB)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds PantHemMove, NeckSplit, BustPoint and FDarts to FitDefaults when they are missing;
    ''' existing rows get NULL in each.
    ''' </summary>
    Private Sub AddNewFitDefaultsFields()
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable
        Try
            'Get the FitDefaults fields for version 7
            sSQLStmt = "SELECT * FROM FitDefaults"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            If sDesignDefaults.Columns("PantHemMove") Is Nothing Then
                sql = "ALTER TABLE FitDefaults ADD PantHemMove FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("NeckSplit") Is Nothing Then
                sql = "ALTER TABLE FitDefaults ADD NeckSplit FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("BustPoint") Is Nothing Then
                sql = "ALTER TABLE FitDefaults ADD BustPoint FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("FDarts") Is Nothing Then
                sql = "ALTER TABLE FitDefaults ADD FDarts INT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Works on the table named Defaults and adds six columns, all FLOAT, TopLengthOption included.
    ''' </summary>
    Private Sub AddNewDesignDefaultsFields()
        'add new fields to DesignDefaults table
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the DesignDefaults fields for version 8
            sSQLStmt = "SELECT * FROM Defaults"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new fields in version 8
            If sDesignDefaults.Columns("TopWaistLen") Is Nothing Then
                sql = "ALTER TABLE Defaults ADD TopWaistLen FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("TopHighHipLen") Is Nothing Then
                sql = "ALTER TABLE Defaults ADD TopHighHipLen FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("TopHipLen") Is Nothing Then
                sql = "ALTER TABLE Defaults ADD TopHipLen FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("TopMidThighLen") Is Nothing Then
                sql = "ALTER TABLE Defaults ADD TopMidThighLen FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("TopKneeLen") Is Nothing Then
                sql = "ALTER TABLE Defaults ADD TopKneeLen FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
            If sDesignDefaults.Columns("TopLengthOption") Is Nothing Then
                sql = "ALTER TABLE Defaults ADD TopLengthOption FLOAT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the StyleOptions, StyleText and StyleSettings routines, the Program removal here is
    ''' not tied to iVersionFrom: any Charts table that still holds Program loses that column and
    ''' its primary key.
    ''' </summary>
    Private Sub AddNewChartsFields()
        'add field to Charts table for Version 7
        Dim sSQLStmt As String
        Dim sDesignDefaults As New DataTable 'create datatable

        Try
            'Get the Charts fields for version 8
            sSQLStmt = "SELECT * FROM Charts"
            Dim da As New SqlCeDataAdapter(sSQLStmt, gsChartsTO)
            da.Fill(sDesignDefaults)

            'Check for new field Gender
            If sDesignDefaults.Columns("Gender") Is Nothing Then
                sql = "ALTER TABLE Charts ADD Gender INT NULL"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If

            If sDesignDefaults.Columns("Program") IsNot Nothing Then
                ' delete program from key
                sPKINdex = GetPKIndex("Charts")
                sql = "ALTER TABLE Charts DROP CONSTRAINT " & sPKINdex
                Call ExecuteSQLStmt(sql, gsChartsTO)
                sql = "ALTER TABLE Charts DROP COLUMN Program"
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            sDesignDefaults.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs SqlCeEngine.Upgrade on the copied version 8 charts and photos files so they are in the
    ''' current SQL Server Compact format, opening each with sCodes, as left by GetCodes, as its
    ''' password. A file that does not exist is skipped. Only the photos file is then compacted,
    ''' twice; the second call passes its own destination connection string.
    ''' </summary>
    Private Sub UpgradeV6DB()
        Dim sDBNewTO As String = ""
        Dim sCodes As String = ""

        Try
            Call GetCodes(sCodes)

            ' Open and upgrade the new databases
            sDBNewTO = gsNewDBPath & udtGlobal.ProgramAbbr & "8Charts.sdf"
            ' sSourceDB is a module field; after this routine it holds the photos connection
            ' string.
            sSourceDB = "Data Source=" & gsNewDBPath & udtGlobal.ProgramAbbr & "8Charts.sdf;Password=" & sCodes & ";"
            If File.Exists(sDBNewTO) Then
                Dim DbEngine8 As New SqlCeEngine(sSourceDB)
                DbEngine8.Upgrade(sSourceDB)
            End If

            sDBNewTO = gsNewDBPath & "PM8Photos.sdf"
            sSourceDB = "Data Source=" & gsNewDBPath & "PM8Photos.sdf;Password=" & sCodes & ";"
            If File.Exists(sDBNewTO) Then
                Dim DbEngine88 As New SqlCeEngine(sSourceDB)
                DbEngine88.Upgrade(sSourceDB)
                DbEngine88.Compact(Nothing)
                DbEngine88.Compact("Data Source=; Password=")
            End If
        Catch ex As Exception
            ' The file name is prefixed so the log shows which database failed. A failure on the
            ' charts file means the photos file is never reached.
            Dim sProcName As String = sDBNewTO & " " & System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The existence check uses CheckForTable's default, the photos database in sPhotosDB, while
    ''' the DROP runs against gsChartsTO. The drop therefore happens only when StylePhotos exists in
    ''' the photos database, and any SQL error it raises is logged by ExecuteSQLStmt.
    ''' </summary>
    Private Sub DeleteStylePhotosTable()
        ' delete the table to allow new photos
        Try
            Dim sTableName As String = "StylePhotos"
            If CheckForTable(sTableName) Then
                sql = "DROP TABLE " & sTableName
                Call ExecuteSQLStmt(sql, gsChartsTO)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drops sixteen tables from the photos database; StylePhotos is not among them, so it
    ''' survives. Each table is checked first, so absent tables are skipped. A DROP that fails is
    ''' logged inside ExecuteSQLStmt, and the next table is still tried.
    ''' </summary>
    Friend Sub DeleteDBTable()
        Dim stableNm As String
        Dim sSQL As String
        Dim sConn = sPhotosDB
        'the drop table statement is used to permanently remove tables from the database, and its process cannot be undone.

        'Normally the tables would remain constant across versions, but because of the change over from PM6 to PM7, font information is now in tables
        'so new databases have to be created each version until the font table is finished.

        Try

            stableNm = "Charts"

            ' CheckForTable without a second argument queries sPhotosDB, the same database that
            ' sConn names.
            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "Clients"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If


            stableNm = "Config"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If


            stableNm = "Defaults"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If


            stableNm = "FitDefaults"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If


            stableNm = "Layouts"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If


            stableNm = "Licenses"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "OptionalData"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "PERecentFiles"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "Settings"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "Stripes"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "StyleOptions"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "StyleSettings"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "StyleSettings2"

            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "StyleText"


            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

            stableNm = "YCRecentFiles"


            If CheckForTable(stableNm) = True Then
                sSQL = "DROP TABLE " & stableNm
                Call ExecuteSQLStmt(sSQL, sConn)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates PEStyles with four nullable columns and seeds two rows, Default and TraceMode, whose
    ''' Color values are stored as the literal integers shown. It opens the database named by the
    ''' shared Conn's current ConnectionString, which ExecuteSQLStmt changes on each call. If CREATE
    ''' TABLE fails, both INSERTs are skipped and the error is logged.
    ''' </summary>
    Friend Sub CreateNewPEStylesTable()
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = Conn
            Conn.Open()

            cmd.CommandText = "CREATE TABLE [PEStyles] (" & "[Name] [nvarchar](100) NULL, " & "[LineType] [INT] NULL, " & "[Width] [INT] NULL, " & "[Color] [FLOAT] NULL)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "INSERT INTO PESTYLES (Name, LineType, Width, Color) VALUES ('Default', 0, 0, -16777216)"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO PESTYLES (Name, LineType, Width, Color) VALUES ('TraceMode', 0, 4, -4194112)"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Points the shared Conn at sConn, opens it, runs sql and closes it again, so each statement
    ''' gets its own open and close, and Conn is left closed but aimed at sConn. Only SqlCeException
    ''' is caught and logged. Open sits outside the Try, so a failure to open reaches the caller's
    ''' own Catch.
    ''' </summary>
    Private Sub ExecuteSQLStmt(ByVal sql As String, sConn As String)
        ' A connection must be closed before its ConnectionString can be changed, hence the close
        ' when an earlier caller left Conn open.
        If Conn.State = ConnectionState.Open Then Conn.Close()
        Conn.ConnectionString = sConn
        Conn.Open()
        cmd = New SqlCeCommand(sql, Conn)
        Try
            cmd.ExecuteNonQuery() 'execute the SQL statement

        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the INFORMATION_SCHEMA query finds a table with this name in the database
    ''' sConn names, the photos database when none is given. Any error is logged without a dialog and
    ''' returns False, so a failed lookup looks the same as a missing table.
    ''' </summary>
    Private Function CheckForTable(ByVal sTableName As String, Optional ByVal sConn As String = "") As Boolean
        Dim bClientExists As Boolean
        If sConn = "" Then sConn = sPhotosDB

        Dim oConn As New SqlCeConnection(sConn)
        Dim oCmd As New SqlCeCommand

        bClientExists = False
        Try
            oCmd.CommandText = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @TableName"
            oCmd.Parameters.AddWithValue("@TableName", sTableName)
            oConn.Open()
            oCmd.Connection = oConn
            ' COUNT(*) is narrowed to Byte; any count above zero means a table with that name
            ' exists.
            Dim bResp As Byte = CByte(oCmd.ExecuteScalar())
            oConn.Close()

            If bResp > 0 Then
                bClientExists = True
            Else
                bClientExists = False
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(sProcName, ex)
        Finally
            oConn.Dispose()
        End Try
        Return bClientExists
    End Function

    ''' <summary>
    ''' Reads every StyleOptions row, and for each row whose GarmentType is 14 issues an UPDATE that
    ''' changes every 14 in the table to 21. The first match does all the work; later matches in the
    ''' in-memory copy still show 14 and run the UPDATE again, which then changes nothing. Example:
    ''' three rows holding 14 lead to three UPDATEs, the first changing three rows and the other two
    ''' changing none. After its own Try, it calls the three companion routines, each of which
    ''' handles its own errors.
    ''' </summary>
    Friend Sub FixStylesGarmentType()
        'Very temporary to fix the inadvertent reversal of Blouse and Jumpsuit garment types by the garment type select window
        Dim oConn As New SqlCeConnection(gsChartsTO)
        Dim cmd As New SqlCeCommand
        Dim sSQLStmt As String
        Dim dttable As New DataTable
        Dim drRow As DataRow
        Dim RowCount As Integer
        Dim iCurrentValue As Integer = 14
        Dim iCorrectValue As Integer = 21
        Try
            sSQLStmt = "SELECT * FROM StyleOptions"
            ' Fill opens and closes oConn itself because the connection is still closed here; it
            ' is opened afterwards only for the UPDATEs.
            Dim oDA As New SqlCeDataAdapter(sSQLStmt, oConn)
            oDA.Fill(dttable)
            cmd.Connection = oConn
            oConn.Open()
            For Each drRow In dttable.Rows
                ' RowCount moves in step with the For Each, so this assignment picks the same row
                ' the loop already supplied.
                drRow = dttable.Rows(RowCount)
                ' CInt on a NULL GarmentType throws, which ends the loop in the Catch. Rows after
                ' it are not examined, though any UPDATE already run has changed them all.
                If CInt(drRow("GarmentType")) = iCurrentValue Then
                    sSQLStmt = "UPDATE StyleOptions SET GarmentType = " & iCorrectValue & " WHERE GarmentType = " & iCurrentValue
                    cmd.CommandText = sSQLStmt
                    cmd.ExecuteNonQuery()
                End If
                RowCount += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dttable.Dispose()
            oConn.Dispose()
        End Try

        'Settings - GarmentType
        ' actually not needed because it will be overridden later
        FixSettingsGarmentType()

        'StylesSettings2 - GarmentType
        FixSettings2GarmentType()

        'StyleText - GarmentType
        FixStylesTextGarmentType()
    End Sub

    ''' <summary>
    ''' Applies the same 14-to-21 rewrite as FixStylesGarmentType to StyleSettings, with the same
    ''' repeated-UPDATE behaviour.
    ''' </summary>
    Friend Sub FixSettingsGarmentType()
        'Very temporary to fix the inadvertent reversal of Blouse and Jumpsuit garment types by the garment type select window
        Dim oConn As New SqlCeConnection(gsChartsTO)
        Dim cmd As New SqlCeCommand
        Dim sSQLStmt As String
        Dim dttable As New DataTable
        Dim drRow As DataRow
        Dim RowCount As Integer
        Dim iCurrentValue As Integer = 14
        Dim iCorrectValue As Integer = 21
        Try
            sSQLStmt = "SELECT * FROM StyleSettings"
            Dim oDA As New SqlCeDataAdapter(sSQLStmt, oConn)
            oDA.Fill(dttable)
            cmd.Connection = oConn
            oConn.Open()
            For Each drRow In dttable.Rows
                drRow = dttable.Rows(RowCount)
                If CInt(drRow("GarmentType")) = iCurrentValue Then
                    sSQLStmt = "UPDATE StyleSettings SET GarmentType = " & iCorrectValue & " WHERE GarmentType = " & iCurrentValue
                    cmd.CommandText = sSQLStmt
                    cmd.ExecuteNonQuery()
                End If
                RowCount += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dttable.Dispose()
            oConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rewrite to StyleSettings2. GarmentType is read by name, so a StyleSettings2
    ''' table without that column throws on the first row, and the error is logged.
    ''' </summary>
    Friend Sub FixSettings2GarmentType()
        'Very temporary to fix the inadvertent reversal of Blouse and Jumpsuit garment types by the garment type select window
        Dim oConn As New SqlCeConnection(gsChartsTO)
        Dim cmd As New SqlCeCommand
        Dim sSQLStmt As String
        Dim dttable As New DataTable
        Dim drRow As DataRow
        Dim RowCount As Integer
        Dim iCurrentValue As Integer = 14
        Dim iCorrectValue As Integer = 21
        Try
            sSQLStmt = "SELECT * FROM StyleSettings2"
            Dim oDA As New SqlCeDataAdapter(sSQLStmt, oConn)
            oDA.Fill(dttable)
            cmd.Connection = oConn
            oConn.Open()
            For Each drRow In dttable.Rows
                drRow = dttable.Rows(RowCount)
                If CInt(drRow("GarmentType")) = iCurrentValue Then
                    sSQLStmt = "UPDATE StyleSettings2 SET GarmentType = " & iCorrectValue & " WHERE GarmentType = " & iCurrentValue
                    cmd.CommandText = sSQLStmt
                    cmd.ExecuteNonQuery()
                End If
                RowCount += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dttable.Dispose()
            oConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rewrite to StyleText. FieldUpdate reaches it only through
    ''' FixStylesGarmentType, after the StyleText columns have been added.
    ''' </summary>
    Friend Sub FixStylesTextGarmentType()
        'Very temporary to fix the inadvertent reversal of Blouse and Jumpsuit garment types by the garment type select window
        Dim oConn As New SqlCeConnection(gsChartsTO)
        Dim cmd As New SqlCeCommand
        Dim sSQLStmt As String
        Dim dttable As New DataTable
        Dim drRow As DataRow
        Dim RowCount As Integer
        Dim iCurrentValue As Integer = 14
        Dim iCorrectValue As Integer = 21
        Try
            sSQLStmt = "SELECT * FROM StyleText"
            Dim oDA As New SqlCeDataAdapter(sSQLStmt, oConn)
            oDA.Fill(dttable)
            cmd.Connection = oConn
            oConn.Open()
            For Each drRow In dttable.Rows
                drRow = dttable.Rows(RowCount)
                If CInt(drRow("GarmentType")) = iCurrentValue Then
                    sSQLStmt = "UPDATE StyleText SET GarmentType = " & iCorrectValue & " WHERE GarmentType = " & iCurrentValue
                    cmd.CommandText = sSQLStmt
                    cmd.ExecuteNonQuery()
                End If
                RowCount += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dttable.Dispose()
            oConn.Dispose()
        End Try
    End Sub

End Module
