' Turns a caught exception into a diagnostic report and records it. GeneralError shows the report
' to the user through CustomBox with a support note added, then appends it to error.txt in the
' system folder through ErrorLog. GeneralErrorNoDialog builds a shorter report and only logs it.
' Each log entry ends with a row of asterisks so that entries in the shared file stay apart.
Imports System.IO

Module modErrorCode
    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)
        Dim msg As String = udtGlobal.ProgramTitle & " Pattern Editor" & vbCrLf
        msg = msg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        msg = msg & gsWinVer & vbCrLf
        msg = msg & "Current Culture: " & gsCurrCulture & vbCrLf
        ' The units and decimal line is added only when iUnits is 1 and the comma separator flag
        ' is set, so other setups leave it out.
        If udtGlobal.iUnits = 1 And gbCommaSep = True Then
            msg = msg & "Units: " & udtGlobal.sUnits & " " & "Decimal Setting: " & "Comma" & vbCrLf
        End If
        msg = msg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        ' Err.Number comes from the Visual Basic Err object, which a Catch block fills from the
        ' caught exception, not from theError itself.
        msg = msg & "Error " & Err.Number & ": " & routineName & vbCrLf
        msg = msg & "Error: " & theError.Message & vbCrLf
        If theError.InnerException IsNot Nothing Then msg = msg & "Error - Inner: " & theError.InnerException.Message & vbCrLf
        msg = msg & "Source: " & theError.Source & vbCrLf

        Dim msga As String = vbCrLf & "This program has generated an error message.  To contact us, click on Support Ticket on the Program Help screen and follow the instructions.  Please DO NOT uninstall your program unless instructed by our support staff."

        CustomBox(msg & msga, MsgBoxOk)

        ' The support note is shown to the user but not logged, so only the diagnostic part goes
        ' to the file.
        Dim msg1 As String = msg & vbCrLf & "*****************************************"
        ErrorLog(msg1, False)
    End Sub

    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)
        Dim msg As String = udtGlobal.ProgramTitle & " Pattern Editor" & vbCrLf
        msg = msg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        msg = msg & gsWinVer & vbCrLf
        msg = msg & "Current Culture: " & gsCurrCulture & vbCrLf
        If udtGlobal.iUnits = 1 And gbCommaSep = True Then
            msg = msg & "Decimal Setting: " & "Comma" & vbCrLf
        End If
        msg = msg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        ' The ND prefix marks entries that were never shown to the user. This version also leaves
        ' out the inner exception.
        msg = msg & "ND Error " & Err.Number & ": " & routineName & vbCrLf
        msg = msg & "Error: " & theError.Message & vbCrLf
        msg = msg & "Source: " & theError.Source & vbCrLf

        Dim msg1 As String = msg & vbCrLf & "*****************************************"
        ErrorLog(msg1, False)
    End Sub

    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)
        Dim FilePath As String = gsSystemPath & "\error.txt"
        Dim KillErrorLog As Boolean
        If File.Exists(FilePath) And KillErrorLog = True Then Kill(FilePath)

        ' File number 1 is opened in Append mode, so each call adds to the end of error.txt and
        ' creates the file when it is absent. WriteLine writes the string in quotation marks,
        ' followed by a line break.
        FileOpen(1, FilePath, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)
        If bShowFile = True Then
            ' Process.Start on the path opens the log in the program the shell associates with
            ' .txt files.
            If File.Exists(FilePath) Then Process.Start(FilePath)
        End If
    End Sub

End Module
