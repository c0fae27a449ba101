' Reads the licensing state from two SQL Server Compact databases. The launch flag comes from the
' Config table of the charts database, and the license ID and password for the current variant
' come from the Settings table of the ini-named license database. LoadLicenseRecord combines these
' three values, all kept in udtGlobal, into one licensed or unlicensed result.
Option Explicit On

Imports System.Data.SqlServerCe

Friend Module modLicenseNET

    Friend Function LoadLicenseRecord() As Boolean
        Dim sINIFile As String = ""
        Dim sPW As String = ""
        Dim iTC As Integer
        Dim sLicensing As String
        Dim sCmd As String
        Dim dsLicense As New DataTable
        Dim drLicense As DataRow

        LoadLicenseRecord = False
        ' Must come before the check below, because it fills udtGlobal.LaunchInstance; it opens
        ' gsChartsData, so GetDataSources has to have built that string first.
        LoadLaunchInstance()

        License.GetCodes(sINIFile, sPW, iTC)

        ' The ini file named by GetCodes is itself opened as the database file, using the
        ' variant's password.
        sLicensing = "Data Source=" & gsSystemPath & "\" & sINIFile & ";Password=" & sPW & ";"
        Dim scnLicense As New SqlCeConnection(sLicensing)
        Try
            sCmd = "SELECT * FROM Settings WHERE Program = @Program"
            Dim sdaLicense As New SqlCeDataAdapter(sCmd, scnLicense)
            ' If() supplies an empty string when Program is Nothing, so the parameter always has a
            ' value.
            sdaLicense.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            sdaLicense.Fill(dsLicense)
            ' Only the first matching row is read, and NULL columns leave the earlier values in
            ' udtGlobal unchanged.
            If dsLicense.Rows.Count <> cZero Then
                drLicense = dsLicense.Rows(cZero)
                If DBNull.Value.Equals(drLicense.Item("LicenseID")) = False Then udtGlobal.LicenseID = drLicense.Item("LicenseID")
                If DBNull.Value.Equals(drLicense.Item("Password")) = False Then udtGlobal.LicensePW = drLicense.Item("Password")
            End If

            ' All three conditions must hold. Anything else, including a query error caught below,
            ' falls through with the False set at the top.
            If udtGlobal.LaunchInstance = True And udtGlobal.LicenseID <> cZero And udtGlobal.LicensePW <> String.Empty Then
                'Program licensed for this PC
                LoadLicenseRecord = True
                Exit Function
            End If

        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        Finally
            dsLicense.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Copies the LaunchInstance flag from the first Config row into udtGlobal. An empty table or a
    ''' NULL value leaves the flag as it was, and errors are reported through GeneralError instead
    ''' of being thrown.
    ''' </summary>
    Private Sub LoadLaunchInstance()
        Dim sCharts As String = gsChartsData
        Dim scnLaunchInstance As New SqlCeConnection(sCharts)
        Dim sSQL As String
        Dim dsLaunchInstance As New DataTable
        Dim drLaunchInstance As DataRow

        Try
            sSQL = "SELECT * FROM Config"
            Dim sdaLaunchInstance As New SqlCeDataAdapter(sSQL, scnLaunchInstance)
            sdaLaunchInstance.Fill(dsLaunchInstance)
            If dsLaunchInstance.Rows.Count <> cZero Then
                drLaunchInstance = dsLaunchInstance.Rows(cZero)
                If DBNull.Value.Equals(drLaunchInstance.Item("LaunchInstance")) = False Then udtGlobal.LaunchInstance = drLaunchInstance.Item("LaunchInstance")

            End If
        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        Finally
            dsLaunchInstance.Dispose()
            scnLaunchInstance.Dispose()
        End Try
    End Sub
End Module
