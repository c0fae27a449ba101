''' <summary>
''' Picks the edition by checking which license .ini file exists in the system folder, then chooses
''' licensed or evaluation mode and opens the main form. GetLicenseFile fills udtGlobal.Program and
''' ProgramExt. GetCodes maps that Program value to a settings file name, password and title, so the
''' check must run before GetCodes or GetDataSources reads Program. StartProgram depends on
''' LoadLicenseRecord in the other module for the licensed decision.
''' </summary>
Module License
    Friend Sub StartProgram()
        ' Calling GetLicenseFile here also sets udtGlobal.Program, which LoadLicenseRecord uses
        ' when it selects the settings row.
        Dim sFileName As String = GetLicenseFile()
        Dim bLicense As Boolean
        Try
            gbReleaseMode = True
            'Application is not a demo program
            Try 'Load the program license record
                ' When no license file exists, the record is never read and the program runs in
                ' evaluation mode.
                If IO.File.Exists(sFileName) Then
                    bLicense = LoadLicenseRecord()
                Else
                    bLicense = False
                End If

                gbRetailMode = bLicense 'If the current system is not licensed, run the program in evaluation mode
                ' The suffix is added after LoadLicenseRecord because that call runs GetCodes,
                ' which resets ProgramTitle and would drop a suffix added earlier.
                If gbRetailMode = False Then
                    udtGlobal.ProgramTitle &= " - Evaluation"
                End If

                'Show the main form
                frmYardage.Show()
            Catch ex As Exception
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(sProcName, ex)
            End Try
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Only the six listed editions set the outputs. For CV8 or any other value, the ByRef
    ''' arguments keep what the caller passed in, so GetDataSources would build its connection with
    ''' an empty password. The file name returned here is bare, with no folder.
    ''' </summary>
    Friend Sub GetCodes(ByRef sFileName As String, ByRef sPassword As String, ByRef lTriggerCode As Integer)
        udtGlobal.ProgramTitle = "PatternMaster v8 Yardage Calculator"

        Select Case udtGlobal.Program
            Case "PMB8"
                sFileName = "pmb8.ini"
                sPassword = "PMBv" & 62014 & "WG" & 1961
                lTriggerCode = 27141
            Case "PMK8"
                sFileName = "pmk8.ini"
                sPassword = "PMK" & 61402 & "WG" & 1964
                lTriggerCode = 33588
            Case "PMC8"
                sFileName = "pmc8.ini"
                sPassword = "PMCv" & 62015 & "WG" & 1935
                lTriggerCode = 32821
            Case "PMT8"
                sFileName = "pmt8.ini"
                sPassword = "PMT" & 62020 & "WG" & 1939
                lTriggerCode = 27733
            Case "PMV8"
                sFileName = "pmv8.ini"
                sPassword = "PMV" & 64102 & "WG" & 1965
                lTriggerCode = 34259
            Case "WTD8"
                udtGlobal.ProgramTitle = "Button Hollow Dolls v8 Yardage Calculator"
                sFileName = "wtd8.ini"
                ' The Dolls edition uses the same password expression as PMC8.
                sPassword = "PMCv" & 62015 & "WG" & 1935
                lTriggerCode = 65241
        End Select
    End Sub

    Friend Sub GetDataSources()
        Dim sFileName As String = GetLicenseFile()

        Dim lTriggerCode As Integer = 0, sPassword As String = ""
        GetCodes(sFileName, sPassword, lTriggerCode)

        ' For example, Program PMK8 gives a data source of gsSystemPath\Databases\PMK8Charts.sdf.
        ' LoadLaunchInstance opens this string, so it must be built before LoadLicenseRecord runs.
        gsChartsData = "Data Source=" & gsSystemPath & "\Databases\" & udtGlobal.Program & "Charts.sdf;Password=" & sPassword & ";"
    End Sub

    ''' <summary>
    ''' Checks the editions in a fixed order and takes the first file found, so if several .ini
    ''' files exist the earlier entry wins. When none exists it returns an empty string and leaves
    ''' Program and ProgramExt unchanged.
    ''' </summary>
    Private Function GetLicenseFile() As String
        Dim sFileName As String
        If IO.File.Exists(gsSystemPath & "\PMB8.ini") Then
            udtGlobal.Program = "PMB8"
            udtGlobal.ProgramExt = "PMB"
            sFileName = gsSystemPath & "\PMB8.ini"
        ElseIf IO.File.Exists(gsSystemPath & "\PMK8.ini") Then
            udtGlobal.Program = "PMK8"
            udtGlobal.ProgramExt = "PMK"
            sFileName = gsSystemPath & "\PMK8.ini"
        ElseIf IO.File.Exists(gsSystemPath & "\PMC8.ini") Then
            udtGlobal.Program = "PMC8"
            udtGlobal.ProgramExt = "PMC"
            sFileName = gsSystemPath & "\PMC8.ini"
        ElseIf IO.File.Exists(gsSystemPath & "\PMT8.ini") Then
            udtGlobal.Program = "PMT8"
            udtGlobal.ProgramExt = "PMT"
            sFileName = gsSystemPath & "\PMT8.ini"
        ElseIf IO.File.Exists(gsSystemPath & "\PMV8.ini") Then
            udtGlobal.Program = "PMV8"
            udtGlobal.ProgramExt = "PMV"
            sFileName = gsSystemPath & "\PMV8.ini"

        ElseIf IO.File.Exists(gsSystemPath & "\WTD8.ini") Then
            'Dolls edition
            udtGlobal.Program = "WTD8"
            ' Both WTD8 and CV8 use the PMB extension.
            udtGlobal.ProgramExt = "PMB"
            sFileName = gsSystemPath & "\WTD8.ini"
        ElseIf IO.File.Exists(gsSystemPath & "\CV8.ini") Then
            udtGlobal.Program = "CV8"
            udtGlobal.ProgramExt = "PMB"
            sFileName = gsSystemPath & "\CV8.ini"
        Else
            sFileName = ""
        End If

        Return sFileName
    End Function

End Module
