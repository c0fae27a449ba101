' Decides at startup whether the program runs licensed or as an evaluation, and builds connection
' strings for its local SQL Server Compact databases. GetLicenseFile probes the system folder for
' a known ini file and records in udtGlobal which program variant is installed. GetCodes maps that
' variant to a database file name and password, and GetDataSources and LoadLicenseRecord turn
' those into connection strings. GetLicenseFile must run before GetCodes, because GetCodes
' switches on udtGlobal.Program.
Option Explicit On

Imports System.Data.SqlServerCe
Imports System.IO

Friend Module License
    Friend Sub StartProgram()
        ' Sets udtGlobal.Program as a side effect, and LoadLicenseRecord relies on that value
        ' through GetCodes.
        Dim sFileName As String = GetLicenseFile()
        Try
            gbReleaseMode = True

            Try
                Dim bLicensed As Boolean

                ' An empty name from GetLicenseFile makes File.Exists return False, so an
                ' undetected variant runs in evaluation mode and the license database is never
                ' opened.
                If File.Exists(sFileName) Then bLicensed = LoadLicenseRecord() Else bLicensed = False
                gbRetailMode = bLicensed
                If gbRetailMode = False Then udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"

                frmPatterns.Show()

            Catch ex As Exception
                Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
                GeneralError(sMsg, ex)
            End Try

        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    Friend Sub GetDataSources()
        ' The returned path is passed to GetCodes, which overwrites it with a bare file name, so
        ' only the side effect on udtGlobal.Program matters here.
        Dim sFileName As String = GetLicenseFile()
        Dim iTriggerCode As Integer = 0
        Dim sPassword As String = ""

        ' For a variant with no Case in GetCodes, sPassword stays empty and the connection string
        ' carries an empty password.
        GetCodes(sFileName, sPassword, iTriggerCode)

        ' Builds the charts database path from the variant code, so a Program of PMK8 gives
        ' Databases\PMK8Charts.sdf under gsSystemPath; LoadLaunchInstance later opens this string.
        gsChartsData = "Data Source=" & gsSystemPath & "\Databases\" & udtGlobal.Program & "Charts.sdf;Password=" & sPassword & ";"
    End Sub

    ''' <summary>
    ''' Probes in a fixed order and returns the first ini found, so if several exist the earlier
    ''' branch wins. Along with the path it fills the variant code, file extension and short name in
    ''' udtGlobal. When no ini exists it returns an empty string and leaves udtGlobal unchanged.
    ''' </summary>
    Private Function GetLicenseFile() As String
        If File.Exists(gsSystemPath & "\PMB8.ini") Then
            With udtGlobal
                .Program = "PMB8"
                .ProgramExt = "PMB"
                .ProgramShortName = "Boutique v8"
            End With
            Return gsSystemPath & "\PMB8.ini"
        ElseIf File.Exists(gsSystemPath & "\PMK8.ini") Then
            With udtGlobal
                .Program = "PMK8"
                .ProgramExt = "PMK"
                .ProgramShortName = "Knits v8"
            End With
            Return gsSystemPath & "\PMK8.ini"
        ElseIf File.Exists(gsSystemPath & "\PMC8.ini") Then
            With udtGlobal
                .Program = "PMC8"
                .ProgramExt = "PMC"
                .ProgramShortName = "Child's Play v8"
            End With
            Return gsSystemPath & "\PMC8.ini"
        ElseIf File.Exists(gsSystemPath & "\PMT8.ini") Then
            With udtGlobal
                .Program = "PMT8"
                .ProgramExt = "PMT"
                .ProgramShortName = "Tailor Made v8"
            End With
            Return gsSystemPath & "\PMT8.ini"
        ElseIf File.Exists(gsSystemPath & "\PMV8.ini") Then
            With udtGlobal
                .Program = "PMV8"
                .ProgramExt = "PMV"
                .ProgramShortName = "Curves v8"
            End With
            Return gsSystemPath & "\PMV8.ini"
        ElseIf File.Exists(gsSystemPath & "\WTD8.ini") Then
            With udtGlobal
                .Program = "WTD8"
                .ProgramExt = "PMB"
                .ProgramShortName = "Dolls v8"
            End With
            Return gsSystemPath & "\WTD8.ini"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Outputs through ByRef a bare ini file name, relative to gsSystemPath, and the database
    ''' password for the current variant. In each password line + binds tighter than &amp;, so each
    ''' pair of literals is summed as numbers before being joined as text. A Program with no
    ''' matching Case leaves all three arguments as they were passed in.
    ''' </summary>
    Friend Sub GetCodes(ByRef sFileName As String, ByRef sPassword As String, ByRef lTriggerCode As Integer)
        Select Case udtGlobal.Program
            Case "PMB8"
                sFileName = "pmb8.ini"
                sPassword = "PMB" & "v" & 3247 + 58767 & "WG" & 997 + 964
                lTriggerCode = 5420 + 21721
            Case "PMK8"
                sFileName = "pmk8.ini"
                sPassword = "PMK" & 1003 + 60399 & "WG" & 937 + 1027
                lTriggerCode = 18200 + 15388
            Case "PMC8"
                sFileName = "pmc8.ini"
                sPassword = "PMC" & "v" & 4187 + 57828 & "WG" & 606 + 1329
                lTriggerCode = 23713 + 9108
            Case "PMT8"
                sFileName = "pmt8.ini"
                sPassword = "PMT" & 9123 + 52897 & "WG" & 1007 + 932
                lTriggerCode = 16608 + 11125
            Case "PMV8"
                sFileName = "pmv8.ini"
                sPassword = "PMV" & 3148 + 60954 & "WG" & 927 + 1038
                lTriggerCode = 14714 + 19545
        End Select
    End Sub
End Module
