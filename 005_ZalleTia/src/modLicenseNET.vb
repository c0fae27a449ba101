' Decides whether the installed edition is licensed by reading a launch flag from the charts
' database and a license ID and password from the edition's settings database. LoadLicenseRecord
' calls LoadLaunchInstance first and then opens the file named by GetCodes, so gsChartsData and
' udtGlobal.Program must already be set.
Imports System.Data.SqlServerCe

Module modLicenseNET
    Friend Function LoadLicenseRecord() As Boolean
        Dim sFileName As String = "", sPassword As String = ""
        Dim lTriggerCode As Integer

        Dim udt As New System.Data.DataTable
        ' Starts as False, so any exception caught below leaves the program unlicensed.
        LoadLicenseRecord = False

        LoadLaunchInstance()

        License.GetCodes(sFileName, sPassword, lTriggerCode)
        Dim sCS As String = "Data Source=" & gsSystemPath & "\" & sFileName & ";Password=" & sPassword & ";"

        Dim oCn As New SqlCeConnection(sCS)
        Try
            Dim sSql As String = "SELECT * FROM Settings WHERE Program = @Program"

            Dim oDa As New SqlCeDataAdapter(sSql, oCn)
            ' A Nothing Program is sent as an empty string instead of a null parameter.
            oDa.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            oDa.Fill(udt)

            If udt.Rows.Count <> 0 Then
                Dim udr = udt.Rows(0)
                ' Only the first matching row is read, and a null column leaves the earlier global
                ' value in place.
                If Not IsDBNull(udr.Item("LicenseID")) Then
                    udtGlobal.LicenseID = udr.Item("LicenseID")
                End If
                If Not IsDBNull(udr.Item("Password")) Then
                    udtGlobal.LicensePW = udr.Item("Password")
                End If
            End If
            ' All three conditions must hold: the launch flag from Config, a license ID and a
            ' non-empty password.
            If udtGlobal.LaunchInstance And udtGlobal.LicenseID <> Nothing And udtGlobal.LicensePW <> "" Then
                LoadLicenseRecord = True
            Else
                LoadLicenseRecord = False
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            udt.Dispose()
        End Try
    End Function

    Private Sub LoadLaunchInstance()
        Dim oCn As New SqlCeConnection(gsChartsData)
        Dim sSQL As String
        Dim udt As New DataTable
        Try
            sSQL = "SELECT * FROM Config"
            Dim oDa As New SqlCeDataAdapter(sSQL, oCn)
            oDa.Fill(udt)
            If udt.Rows.Count <> 0 Then
                Dim udr = udt.Rows(0)
                ' A null column or an empty Config table leaves LaunchInstance at its previous
                ' value. Errors are reported through GeneralError and not rethrown, so
                ' LoadLicenseRecord carries on.
                If Not IsDBNull(udr.Item("LaunchInstance")) Then udtGlobal.LaunchInstance = udr.Item("LaunchInstance")
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            udt.Dispose()
            oCn.Dispose()
        End Try
    End Sub
End Module
