Option Explicit On

''' <summary>
''' The licence record: the edition's .ini beside the program is a database whose Settings table
''' holds one row per program (LicenseID, Password), as in 003/005. The first-launch flag comes from
''' the Config row of the charts database.
''' </summary>
Module modLicenseRecord

    ''' <summary>
    ''' The connection string of the licence database (gsSystemPath\PMT8.ini).
    ''' </summary>
    Private Function LicenseData() As String
        Dim sPassword As String = ""
        Dim lTriggerCode As Integer
        GetCodes(sPassword, lTriggerCode)
        Return "Data Source=" & gsSystemPath & "\" & GetINIFile() & ";Password=" & sPassword & ";"
    End Function

    ''' <summary>
    ''' The program's row of the licence database, or Nothing.
    ''' </summary>
    Private Function LicenseRow() As DataRow
        Dim dt As DataTable = SelectRows(LicenseData(), "SELECT * FROM Settings WHERE Program = @Program", Params("Program", udtGlobal.Program))
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Reads the licence ID (the customer number the licence server knows) into udtGlobal.LicenseID.
    ''' </summary>
    Friend Sub GetLicenseID()
        Try
            Dim r As DataRow = LicenseRow()
            If r IsNot Nothing AndAlso Not IsDBNull(r.Item("LicenseID")) Then udtGlobal.LicenseID = CInt(r.Item("LicenseID"))
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the licence server whether the licence ID is still active. A licence the server does not
    ''' confirm loses its password, so LoadLicenseRecord and StatusChanged keep evaluation mode.
    ''' </summary>
    Friend Sub GetCurrentLicenseStatus()
        Try
            If Not modLicenseServer.IsLicenseActive(udtGlobal.Program, udtGlobal.LicenseID) Then
                udtGlobal.LicensePW = String.Empty
                gbLicenseRefused = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' True when the program has been launched before (Config.LaunchInstance), the licence database
    ''' holds a licence ID and password for the program, and the server has not refused it.
    ''' </summary>
    Friend Function LoadLicenseRecord() As Boolean
        LoadLicenseRecord = False
        Try
            LoadLaunchInstance()
            Dim r As DataRow = LicenseRow()
            If r IsNot Nothing Then
                If Not IsDBNull(r.Item("LicenseID")) Then udtGlobal.LicenseID = CInt(r.Item("LicenseID"))
                If Not IsDBNull(r.Item("Password")) AndAlso Not gbLicenseRefused Then udtGlobal.LicensePW = CStr(r.Item("Password"))
            End If
            LoadLicenseRecord = udtGlobal.LaunchInstance And udtGlobal.LicenseID <> 0 And udtGlobal.LicensePW <> ""
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Set when the licence server has refused the licence during this run.
    ''' </summary>
    Private gbLicenseRefused As Boolean

    ''' <summary>
    ''' Reads Config.LaunchInstance of the charts database.
    ''' </summary>
    Private Sub LoadLaunchInstance()
        Dim r As DataRow = FirstRow("Config")
        If r IsNot Nothing AndAlso r.Table.Columns.Contains("LaunchInstance") AndAlso Not IsDBNull(r.Item("LaunchInstance")) Then
            udtGlobal.LaunchInstance = CBool(r.Item("LaunchInstance"))
        End If
    End Sub

End Module

''' <summary>
''' Stands in for the online licence server the program asks about a licence ID. There is no
''' server here, so no licence is ever confirmed.
''' </summary>
Module modLicenseServer

    Friend Function IsLicenseActive(ByVal sProgram As String, ByVal iLicenseID As Integer) As Boolean
        Return False
    End Function

End Module
