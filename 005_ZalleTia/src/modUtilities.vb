Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Layout
Imports System.Globalization
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Shared program-wide state. GetSubNodes resizes FileNodes without Preserve, so its size follows
''' the last parsed path rather than staying at 21 entries.
''' </summary>
Module modUtilities
    Friend Const REDRAWOFF = 0
    Friend Const REDRAWON = 1

    Friend gsCurrCulture As String
    Friend gbCommaSep As Boolean = False
    Friend FileNodes(20) As String

    ''' <summary>
    ''' The local part and each domain label must start and end with a letter or digit, and the
    ''' final label must be 2 to 9 letters.
    ''' </summary>
    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean
        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function
    ''' <summary>
    ''' Snaps to the nearest half, quarter or eighth, with ties going to the even multiple. For
    ''' example, 2.3 has no listed fraction, so it uses base 8: 2.3*8 = 18.4, which rounds to 18,
    ''' and 18/8 = 2.25. On an exception the result is 0.
    ''' </summary>
    Friend Function RoundNum(ByVal number As Double) As Double
        Try
            Dim RoundedTo As Double
            Dim iBase As Integer
            ' If number has decimal amount then process the norming
            If InStr(number.ToString, ".125", CompareMethod.Text) > 0 Then
                iBase = 8
            ElseIf InStr(number.ToString, ".25", CompareMethod.Text) > 0 Then
                iBase = 4
            ElseIf InStr(number.ToString, ".375", CompareMethod.Text) > 0 Then
                iBase = 8
            ElseIf InStr(number.ToString, ".5", CompareMethod.Text) > 0 Then
                iBase = 2
            ElseIf InStr(number.ToString, ".625", CompareMethod.Text) > 0 Then
                iBase = 8
            ElseIf InStr(number.ToString, ".75", CompareMethod.Text) > 0 Then
                iBase = 4
            ElseIf InStr(number.ToString, ".875", CompareMethod.Text) > 0 Then
                iBase = 8
            Else
                iBase = 8
            End If
            ' With ToEven, an exact tie such as 2.0625*8 = 16.5 rounds to 16, giving 2.0 rather
            ' than 2.125.
            RoundedTo = Math.Round(number * iBase, MidpointRounding.ToEven)
            RoundNum = RoundedTo / iBase
        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Function
    Friend Function IsConnectionAvailable() As Boolean
        'Checks for available connection to the specified IP address or URL
        'Uses the My namespace
        Try
            ' Any failure, including no network, is reported as False rather than raised.
            Return My.Computer.Network.Ping("www.google.com")
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns False when the file does not exist. Only an IOException from the exclusive open
    ''' counts as in use; any other exception propagates.
    ''' </summary>
    Friend Function FileInUse(ByVal sFile As String) As Boolean
        FileInUse = False
        If System.IO.File.Exists(sFile) Then
            Dim fNum As Short
            fNum = FreeFile()
            Try
                FileOpen(fNum, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(fNum)
            Catch ex As IO.IOException
                FileInUse = True
            Finally
                FileClose(fNum)
            End Try
        End If
    End Function
    ''' <summary>
    ''' Checks in a fixed order and reports only the first illegal character found, with one dialog
    ''' per call. True tells the caller to abort.
    ''' </summary>
    Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean
        CheckIllegalChars = False
        Try
            Dim iCount As Integer
            Dim sSearch As String
            'Define the search text for a '
            sSearch = "'"
            'Locate any character and trap it
            iCount = modUtilities.InstrCount(sPathText, sSearch)
            If iCount > 0 Then
                CustomBox("The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding.", MsgBoxOk)
                'Return a true value back so that process aborts
                CheckIllegalChars = True
                Exit Function
            End If
            sSearch = "?"
            'Locate any character and trap it
            iCount = modUtilities.InstrCount(sPathText, sSearch)
            If iCount > 0 Then
                CustomBox("The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding.", MsgBoxOk)
                'Return a true value back so that process aborts
                CheckIllegalChars = True
                Exit Function
            End If
            sSearch = "#"
            'Locate any character and trap it
            iCount = modUtilities.InstrCount(sPathText, sSearch)
            If iCount > 0 Then
                CustomBox("The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding.", MsgBoxOk)
                'Return a true value back so that process aborts
                CheckIllegalChars = True
                Exit Function
            End If
        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Function
    ''' <summary>
    ''' The Mid statement keeps the string length fixed, so each apostrophe is overwritten by one
    ''' character of sNewChar. On an exception the result is an empty string.
    ''' </summary>
    Friend Function ReplaceApostrophe(ByVal sOldText As String, ByVal sNewChar As String) As String
        Dim iPos As Integer
        Dim sChar As String
        Dim sSearch As String
        Dim iCount, iWordPos As Integer
        'Define the search text for a '
        sSearch = "'"
        'Initialize the new text character to a null
        ReplaceApostrophe = ""
        Try
            'Locate any character and trap it
            iCount = modUtilities.InstrCount(sOldText, sSearch)
            If iCount > 0 Then
                'Get the length of the old text and try looking for the old character and replace
                For iPos = 1 To Len(sOldText)
                    sChar = Mid(sOldText, iPos, 1)
                    If sChar = sSearch Then
                        iWordPos = InStr(iPos, sOldText, sSearch, CompareMethod.Text)
                        'Found the character so replace it with the character in the input parameter
                        Mid(sOldText, iWordPos, 1) = sNewChar
                    End If
                Next
            End If
            ReplaceApostrophe = sOldText
        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Function
    ''' <summary>
    ''' This must run before SetCurrentCulture(False), which rebuilds the culture from
    ''' gsCurrCulture. gbCommaSep is only ever set to True here, never back to False.
    ''' </summary>
    Friend Sub GetCurrentCulture()
        ' Captures the current culture for the computer hosting the program
        If NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then gbCommaSep = True
        gsCurrCulture = CultureInfo.CurrentCulture.Name
    End Sub
    ''' <summary>
    ''' Only the calling thread's culture and UI culture change.
    ''' </summary>
    Friend Sub SetCurrentCulture(ByVal bSetUS As Boolean)
        ' Force the decimal point to U.S. style by first setting the culture to US explicitly then
        ' capture the culture name
        If bSetUS = True Then
            Dim CI As New CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture = CI
            System.Threading.Thread.CurrentThread.CurrentUICulture = CI
        Else
            Dim CI As New CultureInfo(gsCurrCulture)
            System.Threading.Thread.CurrentThread.CurrentCulture = CI
            System.Threading.Thread.CurrentThread.CurrentUICulture = CI
        End If
    End Sub
    ''' <summary>
    ''' Splits udtGlobal.LastOpenPath into FileNodes and appends a trailing backslash to the global
    ''' path itself. For example, "C:\A\B" becomes "C:\A\B\", which has 3 backslashes, giving
    ''' FileNodes "C:", "A", "B" and a return value of 3.
    ''' </summary>
    Friend Function GetSubNodes() As Integer
        Dim iStartPos, iEndPos, iNumNodes As Integer
        Dim sCurrPath, sParsedPath As String
        iNumNodes = 0
        iEndPos = 0
        'Get the path name from the arrangement selection
        With udtGlobal
            'Check for the last character as slash
            If .LastOpenPath.ToLower.EndsWith("\") = False Then
                'If no slash, then add for concatenation if more subnodes
                .LastOpenPath &= "\"
            End If
            'Get the number of nodes first by counting the slashes in the name
            iStartPos = InstrCount(.LastOpenPath, "\")
            sCurrPath = .LastOpenPath
            sParsedPath = ""
            ReDim FileNodes(iStartPos)
            ' The loop limit is read once, so reusing iStartPos as a search position inside the
            ' loop does not change the node count.
            For iNumNodes = 0 To iStartPos - 1
                If iEndPos = 0 Then
                    iEndPos = 1
                Else
                    iEndPos = iStartPos + 1
                End If
                iStartPos = InStr(iEndPos, sCurrPath, "\")
                If iStartPos > 0 Then
                    sParsedPath = Mid(sCurrPath, iEndPos, iStartPos - iEndPos)
                End If
                FileNodes(iNumNodes) = sParsedPath
            Next
            'We have the subnodes to the arrangement, so pass it to the parser
            Return iNumNodes
        End With
    End Function
    ''' <summary>
    ''' Maps the raw Obj.Style code to an index from 0 to 7. Any code not listed falls back to 0.
    ''' </summary>
    Friend Function GetLineStyle() As Integer
        Select Case Obj.Style
            Case Is = LineStyle0
                Return 0
            Case Is = LineStyle1
                Return 1
            Case Is = LineStyle2
                Return 2
            Case Is = LineStyle3
                Return 3
            Case Is = LineStyle4
                Return 4
            Case Is = LineStyle5
                Return 5
            Case Is = LineStyle6
                Return 6
            Case Is = LineStyle7
                Return 7
            Case Else
                Return 0
        End Select

    End Function
    ''' <summary>
    ''' Each space is overwritten in place by one character, so the length is unchanged. On an
    ''' exception the result is an empty string.
    ''' </summary>
    Friend Function ReplaceSpace(ByVal sOldText As String, ByVal sNewChar As String) As String
        Dim iPos As Integer
        Dim sChar As String
        Dim iWordPos As Integer
        ReplaceSpace = ""
        Try
            'Is there a space in the text?
            Dim iCount As Integer = InstrCount(sOldText, " ")
            If iCount > 0 Then
                For iPos = 1 To Len(sOldText)
                    sChar = Mid(sOldText, iPos, 1)
                    If sChar = " " Then
                        iWordPos = InStr(iPos, sOldText, " ", CompareMethod.Text)
                        Mid(sOldText, iWordPos, 1) = sNewChar
                    End If
                Next
            End If
            ReplaceSpace = sOldText
        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Function
    ''' <summary>
    ''' Style 1 shows btn0 only, 2 shows btn1 and btn2, and 3 shows btn1 to btn3. Any other value
    ''' leaves the buttons as the last call set them.
    ''' </summary>
    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer
        Select Case bStyle
            Case MsgBoxOk
                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False
                frmDialog.btn3.Visible = False
            Case MsgBoxYesNo
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = False
            Case MsgBoxYesNoCancel
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True
        End Select
        'Place the info into the label control
        frmDialog.lblInfo.Text = sInfo
        'Make the custom box visible - temporarily invisible
        If frmDialog.Visible = True Then
            frmDialog.Visible = False
        End If
        'Make the custom box visible after properties have been set
        If frmYardage.Visible = False Then
            frmDialog.Show()
        Else
            frmDialog.ShowDialog()
        End If

        'Return the id of the button clicked for processing elsewhere
        Return intMsgReturn
    End Function
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
        'Check to see if file has valid extension
        If FileName.ToLower.EndsWith("las") = True Then
            IsFileExtensionValid = True
        ElseIf FileName.ToLower.EndsWith("lyt") = True Then
            IsFileExtensionValid = True
        Else
            IsFileExtensionValid = False
        End If
    End Function
    Friend Sub KillTempFiles()
        'Delete the las files in the Undo subfolder in contents
        Dim sTempPath As String
        Try
            sTempPath = gsSystemPath & "\" & "Contents\"
            Dim Count As Integer
            Count = 0
            ' Deletes TempUndo0.las through TempUndo25.las (26 names) and skips any that are
            ' missing. A failed delete ends the loop for the remaining files.
            Do
                Dim sFileName As String = sTempPath & "Undo\" & "TempUndo" & Count & ".las"
                If IO.File.Exists(sFileName) = True Then
                    FileSystem.Kill(sFileName)
                End If
                Count = Count + 1
            Loop While Count <= 25
        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub
    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String
        Return IO.Path.GetFileNameWithoutExtension(FileSpec)
    End Function
    Friend Function GetFileExtension(ByVal FileSpec As String) As String
        Return IO.Path.GetExtension(FileSpec)
    End Function
    Friend Sub ConvertToEven(ByRef iInput As Integer, ByRef iConvert As Integer)
        'Takes an odd number and makes it even for arc orientation
        Select Case CInt(Microsoft.VisualBasic.Right(iInput, 1))
            Case 1, 3, 5, 7, 9
                iConvert = iInput + 1
            Case Else
                iConvert = iInput
        End Select
    End Sub
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
        ' Each occurrence is replaced by Search minus its first character, so each match shortens
        ' the text by exactly one. For example, "a\b\c" with "\" gives 5 - 3 = 2.
        Return Len(source) - Len(Replace(source, Search, Mid(Search, 2)))
    End Function
    ''' <summary>
    ''' Splits at the first space. The text before it goes to NewLastName and the text after it to
    ''' NewFirstName, so "A B" gives last "A" and first "B". Returns False, leaving both outputs
    ''' untouched, when the name is empty, has no space, or starts with a space.
    ''' </summary>
    Friend Function GetFirstLastName(sName As String, ByRef NewFirstName As String, ByRef NewLastName As String) As Boolean
        'Function to return the first name and last name in the structure
        GetFirstLastName = False
        If sName <> "" Then
            Dim iCount As Integer = sName.IndexOf(" ")
            If iCount > 0 Then
                ' The upper bounds size fName to iCount chars and nName to the remaining Length -
                ' iCount - 1 chars after the space.
                Dim fName(iCount - 1), nName(sName.Length - (iCount + 2)) As Char
                sName.CopyTo(0, fName, 0, iCount)
                sName.CopyTo(iCount + 1, nName, 0, sName.Length - (iCount + 1))
                NewFirstName = New String(nName).Trim
                NewLastName = New String(fName).Trim
                Return True
            Else
                'No space in the name
            End If
        Else
            'No name in the structure
        End If
    End Function
End Module
