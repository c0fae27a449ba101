' Formats exception reports and appends them to error.txt under gsSystemPath. GeneralError shows
' the report in a CustomBox with contact text and then logs it. GeneralErrorNoDialog only logs it,
' marked with an ND prefix. Both build the same header from program, system and culture globals
' and pass the text to ErrorLog.
Imports System.IO

Module modErrorCode
    '======================================================================================================
    'Description:   Reports human readable errors to the user
    '======================================================================================================

    Friend Sub GeneralError(routineName As String, theError As Exception)

        Dim sCommonError As String = udtGlobal.ProgramTitle & " Yardage Calculator" & vbNewLine

        sCommonError &= "Update: " & udtGlobal.LastUpdate & vbNewLine
        sCommonError &= gsWinVer & vbNewLine
        sCommonError &= "Current Culture: " & gsCurrCulture & vbNewLine
        ' The units and decimal line is added only for centimetre units combined with a comma
        ' decimal separator.
        If udtGlobal.iUnits = unCM And gbCommaSep Then sCommonError &= "Units: " & udtGlobal.sUnits & " Decimal Setting: Comma" & vbNewLine
        sCommonError &= "Date: " & DateString & " Time: " & TimeString & vbNewLine & vbNewLine

        ' Err.Number comes from the Visual Basic Err object, not from theError.
        sCommonError &= "Error " & Err.Number & ": " & routineName & vbNewLine
        sCommonError &= "Error: " & theError.Message & vbNewLine

        If theError.InnerException IsNot Nothing Then
            sCommonError &= "Error - Inner: " & theError.InnerException.Message & vbNewLine
        End If
        sCommonError &= "Source: " & theError.Source & vbNewLine

        Dim sEndOfError As String = vbNewLine & "This program has generated an error message.  " &
                             "To contact us, click on Support Ticket on the Program Help screen and follow the" &
                              " instructions.  Please DO NOT uninstall your program unless instructed by our " &
                              "support staff."
        ' The dialog shows the header and the contact text.
        CustomBox(sCommonError & sEndOfError, MsgBoxOk)

        ' The log receives the header and a separator line, without the contact text.
        sCommonError &= vbNewLine & "*****************************************"
        ErrorLog(sCommonError, False)
    End Sub
    Friend Sub GeneralErrorNoDialog(routineName As String, theError As Exception)

        Dim sCommonError As String = udtGlobal.ProgramTitle & " Yardage Calculator" & vbNewLine

        sCommonError &= "Update: " & udtGlobal.LastUpdate & vbNewLine
        sCommonError &= gsWinVer & vbNewLine
        sCommonError &= "Current Culture: " & gsCurrCulture & vbNewLine
        ' Unlike GeneralError, this version leaves out the units text and the inner exception.
        If udtGlobal.iUnits = unCM And gbCommaSep Then sCommonError &= "Decimal Setting: Comma" & vbNewLine
        sCommonError &= "Date: " & DateString & " Time: " & TimeString & vbNewLine & vbNewLine

        sCommonError &= "ND Error " & Err.Number & ": " & routineName & vbNewLine
        sCommonError &= "Error: " & theError.Message & vbNewLine
        sCommonError &= "Source: " & theError.Source & vbNewLine

        sCommonError &= vbNewLine & "*****************************************"
        ErrorLog(sCommonError, False)
    End Sub

    ' ****************************************************************************
    ' Pass In:  ErrorMsg = Text within bounding strings
    '           bShowFile = Display error file on completion
    ' Action:   Places ErrorMsg in ErrorMsg file
    ' Called In: GeneralError, GeneralErrorNoDialog
    '            (modErrorCode.vb)
    ' ****************************************************************************
    Friend Sub ErrorLog(ErrorMsg As String, bShowFile As Boolean)
        Dim sErrorFile As String
        Dim bReset As Boolean = False
        sErrorFile = gsSystemPath & "\error.txt"
        If File.Exists(sErrorFile) And bReset = True Then Kill(sErrorFile)

        ' Opens file number 1 in append mode, which creates the file if it is missing. WriteLine
        ' encloses the message in quotes.
        FileOpen(1, sErrorFile, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)

        If bShowFile = True Then
            ' When bShowFile is True, the log opens in the program associated with .txt files.
            If File.Exists(sErrorFile) Then Process.Start(sErrorFile)
        End If
    End Sub
End Module
