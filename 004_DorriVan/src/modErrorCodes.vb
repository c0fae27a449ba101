' Builds diagnostic reports for caught exceptions and either shows them in a dialog and appends
' them to error.txt, or writes them silently to messages.txt, both under gsSystemPath.
' GeneralError sends a few recognised messages to SpecificErrorMessages for tailored advice and
' otherwise shows and logs a full environment report. GeneralErrorNoDialog and
' GeneralMessageNoDialog only write through MessageLog. The field sMode is set only by
' GeneralError, so GeneralErrorNoDialog reports the mode left by the last GeneralError call, or an
' empty string if none ran. Both log writers use file number 1, so neither may run while that
' number is open elsewhere.
Option Explicit On
Option Strict On

Imports System
Imports System.Resources
Imports System.Security.Permissions
Imports System.Reflection
Imports System.IO
Imports System.Windows.Forms
Imports System.Diagnostics

Module modErrorCodes

    ''' <summary>
    ''' Set by GeneralError from udtGlobal.InterfaceStyle: 0 gives "Designer" and any other value
    ''' gives "Classic".
    ''' </summary>
    Private sMode As String
    Private sGarmentType As String

    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)
        Dim s As String
        Dim n As String

        Dim sWhere As String
        Dim objTrace As StackTrace

        objTrace = New StackTrace(theError, True)
        ' Right keeps at most the last five characters of the whole trace text, so longer line
        ' numbers or trailing text are cut, and a shorter trace is kept whole.
        sWhere = Right(objTrace.ToString, 5)

        Select Case udtGlobal.InterfaceStyle
            Case 0
                sMode = "Designer"
            Case Else
                sMode = "Classic"
        End Select

        sGarmentType = GetGarmentType(giGarmentType)

        Select Case routineName
            Case "get_HardMarginX"   'PLUS throws this error in get_HardMarginX; don't know the number because it is coming from within their code
                ' The message is passed on unchanged. It gets tailored text only when it equals
                ' one of the Case strings in SpecificErrorMessages, apart from case and a final
                ' period.
                Call SpecificErrorMessages(theError.Message)

            Case Else
                ' The test is a case-insensitive substring match, so any message containing this
                ' phrase gets the apostrophe advice and is neither reported in full nor logged.
                If InStr(theError.Message, "parsing the query", CompareMethod.Text) > 0 Then
                    Call SpecificErrorMessages("parsing the query")
                Else
                    s = udtGlobal.ProgramShortName & vbCrLf
                    s = s & "Update: " & udtGlobal.LastUpdate & vbCrLf
                    s = s & gsWinVer & vbCrLf
                    s = s & "Current Culture: " & gsCurrCulture & vbCrLf
                    s = s & "Units: " & udtGlobal.sUnits & vbCrLf

                    If gbCommaSep Then s = s & " Decimal Separator: Comma" & vbCrLf
                    s = s & "Location: " & gsSystemPath & vbCrLf
                    s = s & "Interface Mode: " & sMode & vbCrLf
                    s = s & "Garment Type: " & sGarmentType & vbCrLf
                    s = s & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
                    s = s & "Error " & Err.Number & ": " & routineName & vbCrLf
                    s = s & "Error Line Number: " & sWhere & vbCrLf
                    s = s & "Error: " & theError.Message & vbCrLf

                    If theError.InnerException IsNot Nothing Then
                        s = s & "Error - Inner: " & theError.InnerException.Message & vbCrLf
                    End If

                    s = s & "Source: " & theError.Source & vbCrLf

                    n = vbCrLf & "This program has generated an error message.  To contact us, click on Support Ticket on the Program Help screen and follow the instructions.  Please DO NOT uninstall your program unless instructed by our support staff."

                    ' The dialog gets the report plus the contact text in n. The log gets the
                    ' report without n, followed by a separator line.
                    CustomBox(s & n, MsgBoxOk)

                    s = s & vbCrLf & "*****************************************"
                    ErrorLog(s, False)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Builds a report like GeneralError's, headed by ProgramTitle instead of ProgramShortName and
    ''' without garment type or inner exception. It writes it to messages.txt with no dialog.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)
        Dim s As String
        Dim sLine As String
        Dim objTrace As StackTrace

        objTrace = New StackTrace(theError, True)
        sLine = Right(objTrace.ToString, 5)

        s = udtGlobal.ProgramTitle & vbCrLf
        s = s & "Update: " & udtGlobal.LastUpdate & vbCrLf
        s = s & gsWinVer & vbCrLf
        s = s & "Location: " & gsSystemPath & vbCrLf
        s = s & "Interface Mode: " & sMode & vbCrLf
        s = s & "Current Culture: " & gsCurrCulture & vbCrLf
        s = s & "Units: " & udtGlobal.sUnits & vbCrLf

        If gbCommaSep Then s = s & " Decimal Separator: Comma" & vbCrLf

        s = s & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        s = s & "ND Error " & Err.Number & ": " & routineName & vbCrLf
        s = s & "Error: " & theError.Message & vbCrLf
        s = s & "Error Line Number: " & sLine & vbCrLf
        s = s & "Source: " & theError.Source & vbCrLf

        s = s & vbCrLf & "*****************************************"

        Call MessageLog(s, False)

    End Sub

    ''' <summary>
    ''' Appends ErrorMsg to error.txt. Because bFile is never assigned it stays False, so the
    ''' existing file is kept and grows with each call. VB WriteLine writes the string enclosed in
    ''' quotation marks.
    ''' </summary>
    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)
        Dim sPath As String
        Dim bFile As Boolean

        sPath = gsSystemPath & "\error.txt"

        If File.Exists(sPath) And bFile Then Kill(sPath)

        FileOpen(1, sPath, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)

        ' When bShowFile is True, the log is opened with the shell's default program for .txt
        ' files.
        If bShowFile Then
            If File.Exists(sPath) Then
                Process.Start(sPath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Logs a free-text message with only the title and a time stamp, with no exception details.
    ''' </summary>
    Friend Sub GeneralMessageNoDialog(ByVal sMsg As String)
        Dim s As String

        s = udtGlobal.ProgramTitle & vbCrLf
        s = s & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        s = s & "Message: " & sMsg & vbCrLf
        s = s & vbCrLf & "*****************************************"

        Call MessageLog(s, False)

    End Sub

    ''' <summary>
    ''' Because bFile is True, any existing messages.txt is deleted before writing, so the file only
    ''' ever holds the latest message.
    ''' </summary>
    Friend Sub MessageLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)
        Dim sPath As String
        Dim bFile As Boolean = True

        sPath = gsSystemPath & "\messages.txt"
        If File.Exists(sPath) And bFile Then Kill(sPath)

        FileOpen(1, sPath, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)

        If bShowFile Then
            If File.Exists(sPath) Then
                Process.Start(sPath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only reached from GeneralError, and it shows the tailored text in a dialog without logging
    ''' anything.
    ''' </summary>
    Private Sub SpecificErrorMessages(ByVal sError As String)
        'user forgot to remove apostrophes in text fields before saving a record
        'and we specifically catch this error in VB.NET not earlier versions

        Dim s As String = ""

        ' Trailing periods are trimmed and the text is lowercased before matching, so "Attempted
        ' to divide by zero." matches the second case. Any other text leaves s empty, and the box
        ' is still shown.
        Select Case sError.TrimEnd("."c).ToLowerInvariant()
            Case "parsing the query"

                s = "An error was generated when trying to save this record.  Please remove all apostrophes and then press Save again."
                s = s & "If you are still unable to save, please contact technical support."

            Case "attempted to divide by zero"

                s = "The paper margins for your printer are set to 0.  Printer margins must be " & _
                    "0.25 inches (6 mm) on all sides.  If you are unable to change your printer margins, " & _
                    "try printing to PDF as described in our documentation."

            Case "input string was not in a correct format"

                ' gbCommaSep chooses the hint that a period was typed where a comma is the decimal
                ' separator.
                If gbCommaSep Then
                    s = "The data you entered is not in a correct format.  Likely you entered a period " & _
                        "for the decimal separator instead of the comma.  Please correct and re-enter the data."
                Else
                    s = "The data you entered is not in a correct format.  Correct and re-enter the data."
                End If

        End Select

        Call CustomBox(s, MsgBoxOk)

    End Sub


End Module
