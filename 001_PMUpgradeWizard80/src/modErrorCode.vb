Imports System.IO

Module modErrorCode
    ''' <summary>
    ''' Shows the report in a dialog and appends it to error.txt beside the exe. The support note
    ''' goes only to the dialog, and the closing row of asterisks goes only to the log.
    ''' </summary>
    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)
        Dim msg As String = ErrorHeader("Error ", routineName, theError)
        If theError.InnerException IsNot Nothing Then msg = msg & "Error - Inner: " & theError.InnerException.Message & vbCrLf
        msg = msg & "Source: " & theError.Source & vbCrLf

        Dim msga As String = vbCrLf & "This program has generated an error message.  Please contact technical support for assistance."

        CustomBox(msg & msga, MsgBoxOk)

        ErrorLog(msg & vbCrLf & "*****************************************")
    End Sub

    ''' <summary>
    ''' Logs the same header as GeneralError but shows no dialog and omits the inner exception.
    ''' "ND" marks these entries in the log.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)
        Dim msg As String = ErrorHeader("ND Error ", routineName, theError)
        msg = msg & "Source: " & theError.Source & vbCrLf

        ErrorLog(msg & vbCrLf & "*****************************************")
    End Sub

    ''' <summary>
    ''' The lines both reports start with: the program, the system, the time, the routine and the
    ''' message. Err.Number is filled from the exception being handled.
    ''' </summary>
    Private Function ErrorHeader(ByVal sKind As String, ByVal routineName As String, ByVal theError As Exception) As String
        Dim msg As String = udtGlobal.ProgramShortName & " Upgrade Wizard" & vbCrLf
        msg = msg & gsWinVer & vbCrLf
        msg = msg & "Current Culture: " & gsCurrCulture & vbCrLf
        msg = msg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        msg = msg & sKind & Err.Number & ": " & routineName & vbCrLf
        msg = msg & "Error: " & theError.Message & vbCrLf
        Return msg
    End Function

    ''' <summary>
    ''' Appends one report to gsSystemPath\error.txt; the file only grows.
    ''' </summary>
    Private Sub ErrorLog(ByVal ErrorMsg As String)
        Using sw As New StreamWriter(gsSystemPath & "\error.txt", True)
            sw.WriteLine(ErrorMsg)
        End Using
    End Sub

End Module
