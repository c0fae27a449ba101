Imports System.IO

Module modUpgrade
    Private sMsg As String
    Private iResponse As Integer

    ''' <summary>
    ''' Any exception, including one rethrown by CopyPatternFiles, goes to GeneralError and skips
    ''' the completion message, the Upgraded flag and UpdateSettings.
    ''' </summary>
    Friend Sub BeginUpgrade()

        Try
            With frmUpgrade
                .ProgressBar1.Properties.Step = 1
                .ProgressBar1.Properties.PercentView = True
                .ProgressBar1.Properties.Maximum = 5
                .ProgressBar1.Properties.Minimum = 0
                ' With range 0 to 5 and step 1, this first step shows 20 percent.
                .ProgressBar1.PerformStep()
                .ProgressBar1.Update()
            End With


            Call FieldUpdate()

            Call CopyPatternFiles()

            With frmUpgrade
                .ProgressBar1.PerformStep()
                .ProgressBar1.Update()
            End With

            ' iVersionFrom is the 6 or 7 VerifyPath chose, so the text reads for example
            ' "PatternMaster 7 to PatternMaster v8".
            sMsg = "Upgrade from PatternMaster " & udtGlobal.iVersionFrom & " to PatternMaster v8 has been completed." & vbNewLine & vbNewLine
            sMsg &= "Please check your data in PatternMaster v8 BEFORE adding new charts or styles." & vbNewLine & vbNewLine
            sMsg &= "If your data did not import correctly, please contact technical support for assistance."

            iResponse = CustomBox(sMsg, MsgBoxOk)

            frmUpgrade.ProgressBar1.Visible = False

            udtGlobal.Upgraded = True

            Call UpdateSettings()


        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies Patterns, Charts, Layouts and Summaries from gsPathFROM into the same folders under
    ''' the install path, merging and overwriting same-named files; a folder absent from the source
    ''' is skipped.
    ''' </summary>
    Friend Sub CopyPatternFiles()

        Try

            Dim sFromDir As String = gsPathFROM & "\Patterns\"
            Dim sToDir As String = gsSystemPath & "\Patterns\"

            If IO.Directory.Exists(sFromDir) Then My.Computer.FileSystem.CopyDirectory(sFromDir, sToDir, True)

            sFromDir = gsPathFROM & "\Charts\"
            sToDir = gsSystemPath & "\Charts\"

            If IO.Directory.Exists(sFromDir) Then My.Computer.FileSystem.CopyDirectory(sFromDir, sToDir, True)

            sFromDir = gsPathFROM & "\Layouts\"
            sToDir = gsSystemPath & "\Layouts\"

            If IO.Directory.Exists(sFromDir) Then My.Computer.FileSystem.CopyDirectory(sFromDir, sToDir, True)

            sFromDir = gsPathFROM & "\Summaries\"
            sToDir = gsSystemPath & "\Summaries\"

            If IO.Directory.Exists(sFromDir) Then My.Computer.FileSystem.CopyDirectory(sFromDir, sToDir, True)

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
            ' Rethrown after reporting so BeginUpgrade stops instead of announcing success; a
            ' failure also skips the remaining folders.
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Sets bFileExists only to True, never to False, so the caller must pass it in False; an empty
    ''' path, or one with neither a 6 nor a 7, shows a message and returns early.
    ''' </summary>
    Friend Sub VerifyPath(ByVal sPathFrom As String, ByRef bFileExists As Boolean)

        Dim sPathSQL As String = sPathFrom & "\Databases\"
        Dim sPathC7 As String = sPathFrom & "\"

        Try

            If sPathFrom = "" Then
                sMsg = "Please select the location of the previous version of the PatternMaster files."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            ' Digits are counted across the whole path, drive and parents included, and a 7 wins
            ' over a 6: "C:\PM6\Backup7" gives 7, "C:\PatternMaster6" gives 6.
            Dim iV7 As Integer = InstrCount(sPathFrom, "7")
            Dim iV6 As Integer = InstrCount(sPathFrom, "6")

            If iV7 > 0 Then
                udtGlobal.iVersionFrom = 7
            Else
                If iV6 > 0 Then
                    udtGlobal.iVersionFrom = 6
                Else
                    sMsg = "A valid import file could not be found.  Please select another location or contact us for assistance."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
            End If


            ' For example ProgramAbbr "PMB" and version 7 look for "PMB7Charts.sdf" under
            ' sPathSQL.
            Dim sSDFName As String = udtGlobal.ProgramAbbr & udtGlobal.iVersionFrom & "Charts.sdf"

            'Check for existing DB
            If File.Exists(sPathSQL & sSDFName) Then
                bFileExists = True
            End If

            If Not bFileExists Then

                Select Case udtGlobal.iVersionFrom

                    Case 6, 7

                        sMsg = "PatternMaster " & udtGlobal.ProgramShortName & " v8 can import only from PatternMaster " & udtGlobal.ProgramShortName & " v6 or PatternMaster " & udtGlobal.ProgramShortName & " v7." & vbNewLine & vbNewLine
                        sMsg &= "These files could not be find in the selected location." & vbNewLine & vbNewLine
                        sMsg &= "Please select another location or contact us for assistance."

                        iResponse = CustomBox(sMsg, MsgBoxOk)

                    Case Else

                        sMsg = "A valid import file could not be found.  Please select another location or contact us for assistance."
                        iResponse = CustomBox(sMsg, MsgBoxOk)

                End Select
            End If


        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)

        End Try
    End Sub
End Module
