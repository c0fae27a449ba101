' Gathers helpers used across the program: fractional rounding, parity and character counts, path
' splitting into FileNodes, culture recording and switching, mapping object style and type codes,
' file-extension filtering, temp-file cleanup and the frmDialog and frmTimedDialog message boxes.
' GetCurrentCulture must run before SetCurrentCulture(False), because the restore reads the
' culture name it saves. Many string helpers count matches with InstrCount. Message boxes clear
' intMsgReturn before showing, so the caller reads the answer from that shared field.
Option Explicit On

Imports System.Drawing.Printing, System.IO, Microsoft.Win32
Imports System.Text.RegularExpressions

Module modUtilities

#Region "Global Variables"

    ''' <summary>
    ''' Resized by GetSubNodes to one more slot than the number of path segments, with segments
    ''' stored from index 0.
    ''' </summary>
    Friend FileNodes(20) As String
    ''' <summary>
    ''' Set by GetCurrentCulture. If it is still Nothing, SetCurrentCulture(False) fails when it
    ''' builds the CultureInfo.
    ''' </summary>
    Friend gsCurrCulture As String

#End Region

#Region "Introduction of functions in VBA to VB.NET"

    ''' <summary>
    ''' Snaps values whose decimal text contains an eighth, quarter or half fraction to the nearest
    ''' multiple of 1/f. Other values round to udtGlobal.RoundUnits digits. After an error it
    ''' returns 0, the default Double.
    ''' </summary>
    Friend Function RoundNum(ByVal number As Double) As Double

        Try
            Dim v As Double
            Dim f As Integer

            ' The substring test runs in this order. For example, 3.1256 contains ".125", so f is
            ' 8, 25.0048 rounds to 25 and the result is 3.125. Because the match uses ToString, a
            ' culture with a comma separator never matches and falls through to plain rounding.
            If InStr(number.ToString, ".125", CompareMethod.Text) > 0 Then
                f = 8
            ElseIf InStr(number.ToString, ".25", CompareMethod.Text) > 0 Then
                f = 4
            ElseIf InStr(number.ToString, ".375", CompareMethod.Text) > 0 Then
                f = 8
            ElseIf InStr(number.ToString, ".5", CompareMethod.Text) > 0 Then
                f = 2
            ElseIf InStr(number.ToString, ".625", CompareMethod.Text) > 0 Then
                f = 8
            ElseIf InStr(number.ToString, ".75", CompareMethod.Text) > 0 Then
                f = 4
            ElseIf InStr(number.ToString, ".875", CompareMethod.Text) > 0 Then
                f = 8
            Else
                v = Math.Round(number, udtGlobal.RoundUnits)
                Return v
            End If

            ' Rounds number*f to a whole number, with a tie going to the even neighbour, then
            ' divides back.
            v = Math.Round(number * f, MidpointRounding.ToEven)
            Return v / f

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function

#End Region

#Region "Misc Functions"

    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean
        ' The local part and each domain label must start and end with a letter or digit, and the
        ' final label must be 2 to 9 letters.
        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function
    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean

        ' Parity is read from the last digit of the number's text, so -3 counts as odd through its
        ' trailing "3".
        Select Case CInt(Right(iInput, 1))
            Case 1, 3, 5, 7, 9
                Return False

            Case Else
                Return True
        End Select

    End Function
    Friend Function IsConnectionAvailable() As Boolean
        Try
            ' Blocks the caller until the ping answers or times out. Any exception, such as no
            ' network or a failed name lookup, ends up as False.
            Return My.Computer.Network.Ping(("www.google.com"))
        Catch
            ' IF we are here the ping failed.
            Return False
        End Try
    End Function
    Friend Sub TimedDialog(ByVal sInfo As String, Interval As Integer)

        frmTimedDialog.lblInfo.Text = sInfo
        frmTimedDialog.Timer1.Interval = Interval

        ' A form that is already visible cannot be shown modally, so it is hidden first.
        If frmTimedDialog.Visible = True Then
            frmTimedDialog.Visible = False
        End If

        frmTimedDialog.ShowDialog()

    End Sub
    Friend Sub ResetToolbar()

        ' Deletes the saved toolbar layout, then clears the reset flag and saves the settings, so
        ' one request causes one deletion.
        Dim tbLocation As String = gsSystemPath & "\Contents\Toolbars\PEToolbarLayout.xml"

        If File.Exists(tbLocation) Then
            Kill(tbLocation)
        End If

        udtGlobal.ResetPEToolbar = False
        Settings.UpdateSettings()

    End Sub
    Friend Function GetOnOff(ByVal bSetting As Boolean) As String

        Select Case bSetting
            Case True
                Return "ON"
            Case Else
                Return "OFF"
        End Select

    End Function
    Friend Sub GetCurrentCulture()

        ' Test if we are in a country where the number decimal separator
        ' is the comma. In this case, gbCommaSep is set to True. Structural
        ' variables are to be saved with the period as the decimal separator
        ' because of the xml format requirement. When the structure is being
        ' saved, if gbCommaSep is true then we convert the comma to a period
        ' then write the variable to the settings file. This prevents a
        ' crash when r4 type variables are being read by the system for
        ' countries where the comma is the decimal separator. For example:
        ' Space3.1 would crash if it were not coverted from Space3,1
        ' to Space3.1 before it is saved to the Settings file.

        If (System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = ",") Then
            gbCommaSep = True
        End If

        ' Saves the culture name so SetCurrentCulture(False) can return the thread to it after a
        ' temporary switch to en-US.
        gsCurrCulture = System.Globalization.CultureInfo.CurrentCulture.Name

    End Sub
    ''' <summary>
    ''' Changes both number formatting and UI culture, for the current thread only.
    ''' </summary>
    Friend Sub SetCurrentCulture(bSetUS As Boolean)
        If bSetUS Then
            Dim CultureUS As New System.Globalization.CultureInfo("en-US")
            Threading.Thread.CurrentThread.CurrentCulture = CultureUS
            Threading.Thread.CurrentThread.CurrentUICulture = CultureUS
        Else
            Dim CultureCode As New System.Globalization.CultureInfo(gsCurrCulture)
            Threading.Thread.CurrentThread.CurrentCulture = CultureCode
            Threading.Thread.CurrentThread.CurrentUICulture = CultureCode
        End If
    End Sub
    Friend Function GetSubNodes() As Integer
        Dim iStart As Integer = 0
        Dim iEnd As Integer = 0

        ' Appends a trailing backslash to udtGlobal.LastOpenPath itself, so every segment, the
        ' last included, ends at a backslash.
        If Not udtGlobal.LastOpenPath.ToLower.EndsWith("\") Then
            udtGlobal.LastOpenPath &= "\"
        End If

        Dim SubCount As Integer = InstrCount(udtGlobal.LastOpenPath, "\")
        Dim sString As String = udtGlobal.LastOpenPath
        Dim sTemp As String = ""

        ' For example, "C:\A\B" becomes "C:\A\B\" with 3 backslashes, which gives FileNodes "C:",
        ' "A", "B" and a return of 3. A doubled backslash, as in a UNC path, yields an empty
        ' segment.
        ReDim FileNodes(SubCount)

        For X As Integer = 0 To (SubCount - 1)
            ' A zero iStart marks the first pass. Each later segment starts just after the
            ' previous backslash.
            If iStart = 0 Then
                iStart = 1
            Else
                iStart = (iEnd + 1)
            End If

            iEnd = InStr(iStart, sString, "\")

            If iEnd > 0 Then
                sTemp = Mid(sString, iStart, (iEnd - iStart))
            End If

            FileNodes(X) = sTemp
        Next

        Return SubCount

    End Function
    ''' <summary>
    ''' Maps udtObj.Style codes to indices 0 to 7. Any unlisted style falls back to 0, the same as
    ''' solid.
    ''' </summary>
    Friend Function GetLineStyle() As Integer
        Dim intStyle As Integer

        Select Case udtObj.Style
            Case 0      ' Solid
                intStyle = 0

            Case 18     ' Dash
                intStyle = 1

            Case 38     ' DashDotDotDotDot opp barb, markline/line
                intStyle = 2

            Case 41     ' HiddenHiddenOther Haltertop 5,10,15,20,30,40
                intStyle = 3

            Case 44     ' LongDashDash 5.3, 10.7/ hip line
                intStyle = 4

            Case 47     ' LongHiddenWithDot hems
                intStyle = 5

            Case 37     ' DashDotDot opp mark/glue,opp mark
                intStyle = 6

            Case 26     ' LongDash Moss mark line
                intStyle = 7


            Case Else
                intStyle = 0

        End Select

        Return intStyle

    End Function
    Friend Function GetLayerFromType() As Integer
        Dim X As Integer

        ' Unlisted types go to layer 14, the same as type 0.
        Select Case udtObj.Type
            Case 0      ' Geo
                X = 14

            Case 1      ' Seam
                X = 1

            Case 2      ' Notch
                X = 8

            Case 3      ' Grain
                X = 11

            Case 4      ' Dart
                X = 40

            Case 5      ' Text
                X = 7

            Case 6      ' Truncations?
                X = 49

            Case Else
                X = 14

        End Select

        Return X

    End Function
    ''' <summary>
    ''' Checks for an apostrophe, then ?, then #. It reports only the first one found, in a message
    ''' box, and returns True. It returns False when none is present or when an error occurs, since
    ''' the function value is preset to False.
    ''' </summary>
    Friend Function CheckIllegalChars(sPathText As String) As Boolean
        CheckIllegalChars = False
        Dim Char1 As String
        Dim Result As Integer

        Try
            Char1 = "'"
            Result = InstrCount(sPathText, Char1)

            If Result > 0 Then
                Dim str1 As String = "The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding."
                Dim int1 As Integer = CustomBox(str1, MsgBoxOk)
                Return True
            End If

            Char1 = "?"
            Result = InstrCount(sPathText, Char1)

            If Result > 0 Then
                Dim str2 As String = "The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding."
                Dim int2 As Integer = CustomBox(str2, MsgBoxOk)
                Return True
            End If

            Char1 = "#"
            Result = InstrCount(sPathText, Char1)

            If Result > 0 Then
                Dim str3 As String = "The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding."
                Dim int3 As Integer = CustomBox(str3, MsgBoxOk)
                Return True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function
    ''' <summary>
    ''' Works on a ByVal copy and keeps the length. The Mid statement replaces one character, so
    ''' only the first character of sNewChar is used. After an error the preset empty string is
    ''' returned.
    ''' </summary>
    Friend Function ReplaceApostrophe(sOldText As String, sNewChar As String) As String

        Dim iCount As Integer = 0
        Dim sChar As String
        Dim Result As Integer = 0
        Dim aLoc As Integer = 0
        Dim Char1 As String
        ReplaceApostrophe = String.Empty

        Try
            Char1 = "'"
            Result = InstrCount(sOldText, Char1)

            If Result > 0 Then
                For iCount = 1 To Len(sOldText)
                    sChar = Mid(sOldText, iCount, 1)
                    If sChar = Char1 Then
                        ' Because the character at iCount is already the apostrophe, this search
                        ' finds iCount itself.
                        aLoc = InStr(iCount, sOldText, Char1, CompareMethod.Text)
                        Mid(sOldText, aLoc, 1) = sNewChar
                    End If
                Next
            End If

            Return sOldText

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function
    ''' <summary>
    ''' Same character-by-character replacement as ReplaceApostrophe, applied to spaces.
    ''' </summary>
    Public Function ReplaceSpace(sOldText As String, sNewChar As String) As String

        Dim iCount As Integer = 0
        Dim sChar As String
        Dim Result As Integer = 0
        Dim aLoc As Integer = 0
        ReplaceSpace = String.Empty

        Try
            Result = InstrCount(sOldText, (" "))

            If Result > 0 Then
                For iCount = 1 To Len(sOldText)
                    sChar = Mid(sOldText, iCount, 1)
                    If sChar = " " Then
                        aLoc = InStr(iCount, sOldText, " ", CompareMethod.Text)
                        Mid(sOldText, aLoc, 1) = sNewChar
                    End If
                Next
            End If

            Return sOldText

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function
    Friend Function CustomBox(ByVal sInfo As String, bStyle As Integer) As Integer

        ' Yes/No and Yes/No/Cancel share btn1 and btn2. Only the three-button style shows btn3.
        Select Case bStyle
            Case MsgBoxOk
                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False

            Case MsgBoxYesNo
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True

            Case MsgBoxYesNoCancel
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True
        End Select

        frmDialog.lblInfo.Text = sInfo
        ' A box closed with its X button answers 0 rather than the previous answer.
        intMsgReturn = 0

        ' Hidden first because ShowDialog fails on a form that is already visible.
        If frmDialog.Visible = True Then
            frmDialog.Visible = False
        End If

        ' In the modeless branch, Show returns at once, so the caller receives the 0 set above
        ' rather than the user's later choice.
        If frmPatterns.Visible = True Then    ' Modal
            frmDialog.ShowDialog()
        Else
            ' Is modeless when not in PE, so when
            ' this is called from another app or the console.
            ' This allows it to be used with other projects
            ' that are single thread apartment.
            frmDialog.Show()
        End If

        Return intMsgReturn

    End Function
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
        ' Matching is on the lowercased end of the name with no dot required, so any name ending
        ' in these letters passes. The restricted list below accepts "jpg" but not "jpeg".
        If gbShowAllFiles = True Then
            If FileName.ToLower.EndsWith("mst") Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("gst")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("cst")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("rul")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("tag")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("las")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("lyt")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("bmp")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("jpg")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("jpeg")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("png")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("sym")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("pat")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("grd")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("dxf")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("mtf")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("tdr")) Then
                Return True
            Else
                Return False
            End If

        Else    ' View only custom images and layouts
            If FileName.ToLower.EndsWith("bmp") Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("jpg")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("png")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("las")) Then
                Return True
            ElseIf (FileName.ToLower.EndsWith("lyt")) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Friend Sub KillTempFiles()

        Try
            ' Deletes the temporary print file and undo slots TempUndo0 to TempUndo25. An error is
            ' logged without a dialog and ends the loop, so later slots remain.
            Dim lName As String = gsSystemPath & "\Contents\"
            Dim fName As String = lName & "tempprint.las"

            If File.Exists(fName) Then
                Kill(fName)
            End If

            ' Clean up any temp undo or redo files.
            For X As Integer = 0 To 25
                fName = lName & "Undo\" & "TempUndo" & X & ".las"

                If File.Exists(fName) Then
                    Kill(fName)
                End If

            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String
        Dim FileName As String

        FileName = Path.GetFileNameWithoutExtension(FileSpec)
        Return FileName

    End Function
    Friend Function GetFileExtension(ByVal FileSpec As String) As String
        Dim FileExt As String

        ' Path.GetExtension includes the leading dot and returns an empty string when there is no
        ' extension.
        FileExt = Path.GetExtension(FileSpec)
        Return FileExt

    End Function
    ''' <summary>
    ''' Reads parity from the last digit and bumps odd values up by one, so 7 gives 8 and 10 stays
    ''' 10. iInput itself is not changed.
    ''' </summary>
    Friend Sub ConvertToEven(ByRef iInput As Integer, ByRef iConvert As Integer)

        Try
            Select Case CInt(Right(iInput, 1))
                Case 1, 3, 5, 7, 9
                    iConvert = iInput + 1
                Case Else
                    iConvert = iInput
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
        ' Each match is replaced by the search text minus its first character, so the string
        ' shrinks by one per non-overlapping match. For example, "a\b\c" with "\" gives 5 - 3 = 2.
        Return (Len(source) - Len(Replace(source, Search, Mid(Search, 2))))
    End Function
    ''' <summary>
    ''' Splits at the first space. The text before it becomes the last name and the text after it
    ''' becomes the first name, so "Ab Cd" gives last "Ab" and first "Cd". The function returns
    ''' False, leaving both outputs untouched, for empty input, for no space, or for a leading
    ''' space.
    ''' </summary>
    Friend Function GetFirstLastName(ByVal sName As String, ByRef NewFirstName As String, ByRef NewLastName As String) As Boolean
        GetFirstLastName = False

        Try
            If sName = String.Empty Then
                Return False
            End If

            Dim iLoc As Integer = sName.IndexOf(" ")

            If iLoc > 0 Then
                ' LastName takes iLoc characters. FirstName takes everything after the space,
                ' which is empty when the space is last.
                Dim LastName As Char() = New Char(iLoc - 1) {}
                Dim FirstName As Char() = New Char(sName.Length - (iLoc + 2)) {}
                sName.CopyTo(0, LastName, 0, iLoc)
                sName.CopyTo(iLoc + 1, FirstName, 0, sName.Length - (iLoc + 1))
                NewFirstName = New String(FirstName).Trim()
                NewLastName = New String(LastName).Trim()
                Return True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function

#End Region

End Module
