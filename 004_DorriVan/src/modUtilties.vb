' General helpers shared by the rest of the program: file and folder checks, recursive copying,
' path splitting, culture switching, inch and centimetre conversion for allowances, rounding, SQL
' text quoting and message display through the shared dialog forms. Most functions are standalone,
' but a few share module state. GetSubNodes fills FileNodes. GetCurrentCulture records
' gsCurrCulture, and SetCurrentCulture(False) reads it later, so the recording call must come
' first. Most helpers catch exceptions, pass them to GeneralError or GeneralErrorNoDialog, and
' return their default value.
Imports System.IO
Imports System.Threading
Imports DorriVan.modStructures
Imports System.Globalization
Imports System.Text.RegularExpressions


Module modUtilties

    Friend Const aSPC As Integer = 32

    ''' <summary>
    ''' Starts with 21 slots, but GetSubNodes re-sizes it on every call, so callers should read it
    ''' only after that call and only up to the count it returns.
    ''' </summary>
    Friend FileNodes(20) As String

    ''' <summary>
    ''' Culture name captured by GetCurrentCulture; SetCurrentCulture(False) builds a CultureInfo
    ''' from it, so it must be set before that call.
    ''' </summary>
    Friend gsCurrCulture As String

    ''' <summary>
    ''' The Static counter keeps its value between calls and the result is its last decimal digit,
    ''' so successive calls return 1, 2, … 9, 0, 1 and so on.
    ''' </summary>
    Friend Function GetBulletColor() As Integer
        'Not used presently.  Could be used later if need to get a random color
        'from a set of colors.
        Static r As Integer

        r = r + 1
        Return CType(Microsoft.VisualBasic.Right(r.ToString, 1), Integer)

    End Function

    ''' <summary>
    ''' FileLen gives bytes and the division keeps the fraction, so a 1536-byte file returns 1.5.
    ''' </summary>
    Friend Function GetSizeKB(ByVal filename As String) As Double

        GetSizeKB = FileLen(filename) / 1024

    End Function 'GetSizeKB

    ''' <summary>
    ''' Returns the text before the first space, such as the date part of a date-and-time string; an
    ''' empty input returns an empty string.
    ''' </summary>
    Friend Function GetDate(ByVal sOldDate As String) As String
        Dim sTemp As String
        Dim iPos As Integer

        GetDate = ""

        If sOldDate <> "" Then
            iPos = InStr(sOldDate, " ", CompareMethod.Text)
            sTemp = Mid(sOldDate, 1, iPos - 1)
            GetDate = sTemp
        Else

        End If

    End Function 'GetDate

    ''' <summary>
    ''' Interval is copied to the form's timer, and the form is then shown modally, so this call
    ''' blocks until the form closes.
    ''' </summary>
    Friend Sub TimedDialog(ByVal sInfo As String, ByVal Interval As Integer)
        'Timing is in milliseconds (700 = .7 sec)
        With frmTimedDialog
            .lblInfo.Text = sInfo
            .Timer1.Interval = Interval

            ' A form that is already visible cannot be shown modally, so it is hidden before
            ' ShowDialog.
            If frmTimedDialog.Visible Then
                frmTimedDialog.Visible = False
            Else
                'do nothing
            End If

            frmTimedDialog.ShowDialog()

        End With

    End Sub 'TimedDialog

    ''' <summary>
    ''' Returns True as soon as one bad character is found and the user has been told which one; the
    ''' apostrophe, question mark and number sign are checked in that order, so only the first match
    ''' is reported.
    ''' </summary>
    Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean
        Dim sBadChar As String
        Dim iFound As Integer

        ' Stays False when the text is clean, and also when an exception is caught, because the
        ' Catch does not change it.
        CheckIllegalChars = False

        Try

            '39 is the apostrophe which cannot be in strings to be saved for the Access DB.
            sBadChar = Chr(39)  'apostrophe
            iFound = InstrCount(sPathText, sBadChar)

            If iFound > 0 Then
                Dim sMsg As String
                sMsg = "The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding."
                CustomBox(sMsg, MsgBoxOk)
                CheckIllegalChars = True
                Exit Try
            End If

            '"?"
            sBadChar = Chr(63) 'question mark
            iFound = InstrCount(sPathText, sBadChar)

            If iFound > 0 Then
                Dim sMsg As String
                sMsg = "The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding."
                CustomBox(sMsg, MsgBoxOk)
                CheckIllegalChars = True
                Exit Try
            End If

            '"#"
            sBadChar = Chr(35) 'pound or number sign
            iFound = InstrCount(sPathText, sBadChar)

            If iFound > 0 Then
                Dim sMsg As String
                sMsg = "The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding."
                CustomBox(sMsg, MsgBoxOk)
                CheckIllegalChars = True
                Exit Try
            End If


        Catch ex As Exception
            ' The reported procedure name is taken by reflection, so it stays correct if the
            ' function is renamed.
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcedure, ex)
        End Try

    End Function 'CheckIllegalChars

    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean

        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")

    End Function

    ''' <summary>
    ''' Only the space character is removed; tabs and other whitespace are left as they are.
    ''' </summary>
    Friend Function RemoveSpaces(ByVal sString As String) As String

        If IsNothing(sString) Or sString = "" Then
            Return ""
        End If

        RemoveSpaces = sString.Replace(" ", "")

    End Function 'RemoveSpaces

    ''' <summary>
    ''' Builds a label that shows both measurements, with the unit the user selected first. The
    ''' centimetre value is shown in millimetres when it is under 1 cm.
    ''' </summary>
    Friend Function SetUnitTextPositions(ByVal sTextIN As String, ByVal sTextCM As String) As String

        Dim iCM As Double
        Dim sMetric As String
        Dim sText As String = String.Empty


        ' The string-to-Double conversion below uses the current culture, so the period is changed
        ' to a comma when the comma is the decimal separator.
        If NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            sTextCM = Replace(sTextCM, ".", ",")
        End If

        Try

            ' This is an implicit String-to-Double conversion; text that cannot be parsed throws,
            ' and the Catch then returns the empty sText.
            iCM = sTextCM

            sMetric = "cm"
            ' Values under 1 cm are converted to whole millimetres. For example, 0.64 becomes
            ' CInt(6.4) = 6, with the unit "mm".
            If iCM < 1 Then
                iCM = CInt(iCM * 10)
                sMetric = "mm"
            End If

            sTextCM = iCM.ToString

            ' sUnits "Metric" gives, for example, "6 mm (0.25 in)"; any other value gives "0.25 in
            ' (6 mm)".
            Select Case udtGlobal.sUnits
                Case "Metric"
                    sText = sTextCM & " " & sMetric & " (" & sTextIN & " in)"
                Case Else
                    sText = sTextIN & " in (" & sTextCM & " " & sMetric & ")"
            End Select

        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcedure, ex)
        End Try

        Return sText

    End Function

    ''' <summary>
    ''' GetProcessesByName expects the process name without the ".exe" extension, and any running
    ''' instance counts.
    ''' </summary>
    Friend Function CheckIfRunning(ByVal sProcess As String) As Boolean
        Dim pRunningProcess() As Process

        pRunningProcess = System.Diagnostics.Process.GetProcessesByName(sProcess)
        If pRunningProcess.Length > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Recursively copies every file and subfolder from FolderFrom into FolderTo, and FolderTo must
    ''' already exist. An exception stops the copy at that level and is reported through
    ''' GeneralError.
    ''' </summary>
    Friend Sub CopyFiles(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        Dim Folder As String
        Dim I As Integer

        Try

            Dim Files As String() = Directory.GetFiles(FolderFrom.FullName)
            Dim Folders As String() = Directory.GetDirectories(FolderFrom.FullName)

            For I = Files.GetLowerBound(0) To Files.GetUpperBound(0)
                ' The True argument overwrites a target file that already exists.
                File.Copy(Files(I), FolderTo.FullName & "\" & New FileInfo(Files(I)).Name, True)
            Next I

            For I = Folders.GetLowerBound(0) To Folders.GetUpperBound(0)
                Folder = New DirectoryInfo(Folders(I)).Name
                ' Each subfolder is created in the target before the recursive call copies into
                ' it. Create does nothing if the folder already exists.
                Dim DirToMake As DirectoryInfo = New DirectoryInfo(FolderTo.FullName & "\" & Folder)
                DirToMake.Create()
                CopyFiles(New DirectoryInfo(FolderFrom.FullName & "\" & Folder), DirToMake)
            Next I
        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcedure, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a code from today's date as day, month and four-digit year, followed by the text
    ''' "20". The slicing at offsets 0, 3 and 6 assumes a month/day/year short date with slash
    ''' separators, padded to the ten-character form MM/DD/YYYY, which gives DDMMYYYY20.
    ''' </summary>
    Public Function EncryptDate() As String
        Dim arrLB, sMMDDYY As String
        Dim arrL(1), arrF(1), arrY(3) As Char
        Dim x, y As Integer

        sMMDDYY = System.DateTime.Today.ToShortDateString()

        EncryptDate = String.Empty

        Try

            ' x and y are the first and last slash positions, taken before any padding; both
            ' indexes shift by the same amount, so their difference still identifies a one-digit
            ' day.
            If sMMDDYY.Length <> 10 Then
                x = sMMDDYY.IndexOf("/")
                y = sMMDDYY.LastIndexOf("/")
                ' A slash at index 1 means a one-digit month, so a leading zero is added.
                If x = 1 Then sMMDDYY = sMMDDYY.Insert(0, "0")
                ' After month padding the day starts at index 3, and slashes two apart mean a
                ' one-digit day, so a zero is inserted there.
                If ((y - x) = 2) Then sMMDDYY = sMMDDYY.Insert(3, "0")
                If sMMDDYY.Length <> 10 Then
                    sMMDDYY = sMMDDYY.Insert((sMMDDYY.Length - (y + 1)), "20")
                End If
            End If
            sMMDDYY.CopyTo(0, arrL, 0, 2)
            sMMDDYY.CopyTo(3, arrF, 0, 2)
            sMMDDYY.CopyTo(6, arrY, 0, 4)
            ' The numeric 20 is concatenated as text, so the result is eight date digits followed
            ' by "20".
            arrLB = New String(arrF) & New String(arrL) & New String(arrY) & 20
            EncryptDate = arrLB
        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcedure, ex)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' gbCommaSep is only ever set to True here, never reset, so a later call under a period
    ''' culture leaves an earlier True in place.
    ''' </summary>
    Friend Sub GetCurrentCulture()

        If NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            gbCommaSep = True
        End If
        gsCurrCulture = CultureInfo.CurrentCulture.Name

    End Sub

    ''' <summary>
    ''' Sets both the formatting culture and the UI culture of the current thread, to en-US or to
    ''' the culture saved by GetCurrentCulture. Either way the period becomes the decimal separator
    ''' and the comma the group separator, which RoundNum's text checks depend on.
    ''' </summary>
    Friend Sub SetCurrentCulture(ByVal bSetUS As Boolean)
        Dim currCulture As CultureInfo
        Dim us As CultureInfo

        If bSetUS Then
            us = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentCulture = us
            Thread.CurrentThread.CurrentUICulture = us
        Else
            currCulture = New CultureInfo(gsCurrCulture)
            Thread.CurrentThread.CurrentCulture = currCulture
            Thread.CurrentThread.CurrentUICulture = currCulture
        End If

        ' Applied after the culture switch, so the restored local culture keeps its other settings
        ' but formats numbers with a period decimal.
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator = ","

    End Sub

    ''' <summary>
    ''' Returns True if a fixed public host answers a ping, or if the system reports any network
    ''' adapter as available. A ping failure that throws is logged without a dialog and returns the
    ''' default False.
    ''' </summary>
    Friend Function IsConnectionAvailable() As Boolean

        Try
            If My.Computer.Network.Ping("www.google.com") Then
                Return True
            ElseIf My.Computer.Network.IsAvailable Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcedure, ex)
            Exit Function
        End Try

    End Function

    Friend Function GetYesNo(ByVal bStatus As Boolean) As String
        Select Case bStatus
            Case True
                Return "Yes"
            Case False
                Return "No"
        End Select

    End Function

    ''' <summary>
    ''' Maps the current udtSetting.ZipperType to its display name; any value outside the five
    ''' listed returns an empty string.
    ''' </summary>
    Friend Function GetZipperType() As String

        Select Case udtSetting.ZipperType
            Case enumZipperType.Centered
                Return "Centered"
            Case enumZipperType.Exposed
                Return "Exposed"
            Case enumZipperType.Invisible
                Return "Invisible"
            Case enumZipperType.Lapped
                Return "Lapped"
            Case enumZipperType.Separating
                Return "Separating"
            Case Else
                Return String.Empty
        End Select

    End Function

    ''' <summary>
    ''' A style other than 1, 2 or 3 leaves the buttons as an earlier call set them. The caller's
    ''' result comes from the shared intMsgReturn, not from the form's own dialog result.
    ''' </summary>
    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer
        'If bStyle = 1, Then the MsgBox will contain only OK for responses.
        '   2 Means that it's Yes/No responses
        '   3 Means that it's Yes/No/Cancel

        'This function alters the dialog box form to display more or fewer buttons

        Select Case bStyle
            Case 1
                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False
                frmDialog.btn3.Visible = False
            Case 2
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = False
            Case 3
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True
        End Select

        With frmDialog
            .lblInfo.Text = sInfo

            ' ShowDialog cannot be used on a form that is already visible, so the dialog is hidden
            ' first.
            If frmDialog.Visible Then
                frmDialog.Visible = False
            Else
                'do nothing
            End If

            ' When the main form is hidden, the dialog is shown modeless and the call returns
            ' right away. In that case the value returned is whatever intMsgReturn held before
            ' this call.
            If Not frmMain.Visible Then
                frmDialog.Show()
            Else
                frmDialog.ShowDialog()
            End If

        End With

        ' When the dialog was shown modally, this is read after the dialog closes.
        Return intMsgReturn

    End Function 'CustomBox

    ''' <summary>
    ''' Parity is decided by the last character of the number's decimal text. For example, 14 ends
    ''' in "4" and gives True, and -7 ends in "7" and gives False. The ByRef argument is not
    ''' changed.
    ''' </summary>
    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean
        'Returns True if even
        'Returns False if odd

        Dim sBase10 As String

        sBase10 = Microsoft.VisualBasic.Right(CType(iInput, String), 1)

        Select Case CInt(sBase10)
            Case 1, 3, 5, 7, 9
                Return False
            Case Else
                Return True
        End Select

    End Function

    'FileInUse() - checks if the file is in use or not.

    Friend Function FileInUse(ByVal sFile As String) As Boolean

        ' A missing file counts as not in use.
        FileInUse = False

        If System.IO.File.Exists(sFile) = True Then
            Dim FF As Short = FreeFile()
            Try
                ' Opening with LockReadWrite asks for exclusive access; if another process holds
                ' the file, an IOException is raised and the function returns True. Other
                ' exception types are not caught here.
                FileOpen(FF, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(FF)
                ' File is accessible by current user
            Catch ex As System.IO.IOException
                ' File is locked by another application
                Return True
            Finally
                FileClose(FF)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Only files are counted, so a folder that holds subfolders but no files returns True. A
    ''' folder that does not exist returns False.
    ''' </summary>
    Friend Function IsFolderEmpty(ByVal strPath As String) As Boolean

        IsFolderEmpty = False
        If System.IO.Directory.Exists(strPath) Then
            Dim filesArray As String() = System.IO.Directory.GetFiles(strPath)

            If filesArray.Length = 0 Then
                IsFolderEmpty = True
            End If
        Else
            IsFolderEmpty = False
        End If

    End Function

    ''' <summary>
    ''' Splits a backslash path into its segments in FileNodes and returns how many there are. For
    ''' example, "C:\Data\Pat" becomes "C:\Data\Pat\" with 3 backslashes. The loop finds separators
    ''' at 3, 8 and 12 and stores "C:", "Data" and "Pat".
    ''' </summary>
    Friend Function GetSubNodes(ByVal sPath As String) As Integer
        'Counts the number of path nodes and returns the no. in GetSubNodes
        'Stores each node in the FileNodes array

        Dim sFolderAndFile As String
        Dim i As Integer = 0
        Dim iNodeTotal, iLen As Integer
        Dim iStartPos, iEndPos As Integer
        Dim sNodeName As String = ""

        ' A trailing backslash is added so the last segment also ends at a separator and every
        ' loop pass finds one.
        If Not sPath.ToLower.EndsWith("\") Then
            sPath = sPath & "\"
        End If

        ' The backslash count equals the number of segments once the trailing separator is
        ' present.
        iNodeTotal = InstrCount(sPath, "\")
        sFolderAndFile = sPath

        ' ReDim discards the previous contents and leaves one extra unused slot at index
        ' iNodeTotal.
        ReDim FileNodes(iNodeTotal)

        For i = 0 To iNodeTotal - 1

            If iStartPos = 0 Then
                iStartPos = 1
            Else
                iStartPos = iEndPos + 1
            End If
            ' Each search starts just past the previous separator; a path starting with a
            ' backslash produces an empty first segment.
            iEndPos = InStr(iStartPos, sFolderAndFile, "\", CompareMethod.Binary)
            If iEndPos > 0 Then
                ' get the next node from the Windows path.
                iLen = iEndPos - iStartPos
                sNodeName = Mid(sFolderAndFile, iStartPos, iLen)
            End If


            'Insert NodeName into FileNodes Array
            FileNodes(i) = sNodeName

        Next

        ' The count matches the number of FileNodes slots filled, from 0 to iNodeTotal - 1.
        Return iNodeTotal

    End Function

    ''' <summary>
    ''' Same recursive copy as CopyFiles, except that errors are logged without a dialog.
    ''' </summary>
    Friend Sub CopyFilesAndFolders(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        Dim Folder As String
        Dim I As Integer

        ' These listings run before the Try, so a missing or unreadable source folder throws to
        ' the caller instead of being logged.
        Dim Files As String() = Directory.GetFiles(FolderFrom.FullName)
        Dim Folders As String() = Directory.GetDirectories(FolderFrom.FullName)

        Try

            For I = Files.GetLowerBound(0) To Files.GetUpperBound(0)
                File.Copy(Files(I), FolderTo.FullName & "\" & New FileInfo(Files(I)).Name, True)
            Next I

            For I = Folders.GetLowerBound(0) To Folders.GetUpperBound(0)
                Folder = New DirectoryInfo(Folders(I)).Name
                Dim DirToMake As DirectoryInfo = New DirectoryInfo(FolderTo.FullName & "\" & Folder)
                DirToMake.Create()
                CopyFilesAndFolders(New DirectoryInfo(FolderFrom.FullName & "\" & Folder), DirToMake)
            Next I


        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcedure, ex)
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Replacing each match with the search text minus its first character shortens the string by
    ''' one per match, so the length difference is the count. For example, "a\b\c" with "\" gives 5
    ''' - 3 = 2. An empty source returns 0.
    ''' </summary>
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer

        ' Purpose : Get the number of times a substring occurs in a string

        InstrCount = 0

        If source <> String.Empty Then
            InstrCount = Microsoft.VisualBasic.Len(source) -
                   Microsoft.VisualBasic.Len(Replace(source, Search, Mid(Search, 2)))
        End If

    End Function

    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String

        GetFileNameWithoutExtension = Path.GetFileNameWithoutExtension(FileSpec)

    End Function

    Friend Function GetFileExtension(ByVal FileSpec As String) As String

        GetFileExtension = Path.GetExtension(FileSpec)

    End Function

    ''' <summary>
    ''' FileInfo.Exists is False for a path that names a folder, so folders are not reported as
    ''' files.
    ''' </summary>
    Friend Function FileExists(ByVal FileFullPath As String) As Boolean

        Dim fi As FileInfo = New FileInfo(FileFullPath)

        FileExists = fi.Exists

    End Function

    ''' <summary>
    ''' DirectoryInfo.Exists is False for a path that names a file.
    ''' </summary>
    Friend Function FolderExists(ByVal FolderPath As String) As Boolean

        Dim FolderInfo As DirectoryInfo = New DirectoryInfo(FolderPath)

        FolderExists = FolderInfo.Exists

    End Function

    ''' <summary>
    ''' Only the trailing letters are tested, with no dot required and any case accepted, so
    ''' "data.MDB" and "notesmdb" both pass. A Nothing name throws, is reported, and returns False.
    ''' </summary>
    Friend Function IsFileExtensionValidMDB(ByVal FileName As String) As Boolean

        'Purpose : This fucntion will check a filename string the extension (.xxx)and verify 
        'that the extension is one of the types for the DB

        Try

            IsFileExtensionValidMDB = False

            'Valid Types are:
            '1) .mdb
            Select Case True

                Case FileName.ToLower.EndsWith("mdb")
                    Return True

            End Select

            Return False

        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcedure, ex)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Case-insensitive test of the final letters against bmp, jpg, jpeg, png and las; no dot is
    ''' required before them.
    ''' </summary>
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
        'Purpose : This fucntion will check a filename string the extension (.xxx)and verify 
        'that the extension is one of the types

        'Valid Types are:
        '1) .bmp
        '2) .jpg
        '3) .jpeg
        '4) .png
        '5) .las
        Select Case True
            Case FileName.ToLower.EndsWith("bmp")
                Return True
            Case FileName.ToLower.EndsWith("jpg")
                Return True
            Case FileName.ToLower.EndsWith("jpeg")
                Return True
            Case FileName.ToLower.EndsWith("png")
                Return True
            Case FileName.ToLower.EndsWith("las")
                Return True
        End Select

        Return False

    End Function

    ''' <summary>
    ''' Splits at the first space: the text before it becomes NewLastName and the text after it
    ''' becomes NewFirstName, both trimmed. For example, "Last First" gives last name "Last" and
    ''' first name "First". It returns True only when a split happened, and otherwise leaves both
    ''' ByRef outputs unchanged.
    ''' </summary>
    Friend Function GetFirstLastName(ByVal sName As String, ByRef NewFirstName As String, _
                                     ByRef NewLastName As String) As Boolean
        'Split string

        Dim iPos As Integer
        Dim arrL(), arrF() As Char

        Try

            GetFirstLastName = False

            If sName <> String.Empty Then

                ' A space at index 0 or no space at all (-1) means no split, so the function
                ' returns False.
                iPos = sName.IndexOf(" ")

                If iPos > 0 Then
                    ' The arrays are sized to fit exactly. For "Last First" (length 10, space at
                    ' 4), arrL gets 4 slots and arrF gets 10 - 6 + 1 = 5 slots for "First".
                    ReDim arrL((iPos - 1))
                    ReDim arrF((sName.Length - (iPos + 2)))

                    sName.CopyTo(0, arrL, 0, iPos)
                    sName.CopyTo((iPos + 1), arrF, 0, sName.Length - (iPos + 1))

                    NewFirstName = New String(arrF).Trim
                    NewLastName = New String(arrL).Trim

                    GetFirstLastName = True
                End If
            End If

        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcedure, ex)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Produces a ready-to-use SQL literal. Blank or whitespace-only text gives the unquoted
    ''' keyword NULL, and other text is wrapped in quotes.
    ''' </summary>
    Friend Function DBText(ByVal origText As String) As String
        'Purpose : This function will replace ( ' ) in text with two ( '' ) single quotes  

        'If value is blank then return NULL to the database
        If Trim(origText) = String.Empty Then
            DBText = "NULL"
            Exit Function
        End If

        ' Doubling each apostrophe keeps it inside the literal, so "it's" becomes 'it''s'.
        DBText = "'" & Replace(origText, "'", "''") & "'"

    End Function

    ''' <summary>
    ''' In metric mode, rounds to udtGlobal.RoundUnits decimal places. Otherwise it snaps the value
    ''' to the nearest fraction of an inch, with the denominator chosen from the digits already
    ''' after the decimal point.
    ''' </summary>
    Friend Function RoundNum(ByVal number As Double) As Double

        Dim x As Double
        Dim iFaction As Integer

        Try

            Select Case udtGlobal.iUnits
                Case enumUnits.Metric


                    x = Math.Round(number, udtGlobal.RoundUnits)
                    Return x
            End Select

            ' These tests look for a period in the number's text, which SetCurrentCulture
            ' guarantees. If the decimal separator is a comma, none match and quarter rounding
            ' applies. The first match wins, so 2.5625 matches ".5" and uses halves.
            If InStr(number.ToString, ".125", CompareMethod.Text) > 0 Then
                iFaction = 8

            ElseIf InStr(number.ToString, ".25", CompareMethod.Text) > 0 Then
                iFaction = 4

            ElseIf InStr(number.ToString, ".375", CompareMethod.Text) > 0 Then
                iFaction = 8

            ElseIf InStr(number.ToString, ".5", CompareMethod.Text) > 0 Then
                iFaction = 2

            ElseIf InStr(number.ToString, ".625", CompareMethod.Text) > 0 Then
                iFaction = 8

            ElseIf InStr(number.ToString, ".75", CompareMethod.Text) > 0 Then
                iFaction = 4

            ElseIf InStr(number.ToString, ".875", CompareMethod.Text) > 0 Then
                iFaction = 8

            Else
                iFaction = 4
            End If

            ' The value is scaled, rounded to the nearest whole number with ties going to even,
            ' then scaled back. For example, 3.3 matches nothing, so it uses quarters: 13.2 rounds
            ' to 13, giving 3.25.
            x = Math.Round((number * iFaction), MidpointRounding.ToEven)
            Dim dValue As Double = x / iFaction
            Return dValue

        Catch ex As Exception
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcedure, ex)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Converts only in metric mode. A centimetre value outside the table, or any call in inch
    ''' mode, returns the Double default 0.
    ''' </summary>
    Friend Function ConvertCMIN(ByVal dSetting As Double) As Double
        'used to convert the allowances from cm to in.

        Select Case udtGlobal.iUnits
            Case enumUnits.Metric

                ' Matching is on exact Double values, so the setting must equal one of these
                ' literals exactly. For example, 1.6 gives 0.625 but 1.59 gives 0.
                Select Case dSetting
                    Case 0
                        Return 0
                    Case 0.25, 0.3
                        Return 0.125
                    Case 0.5, 0.6
                        Return 0.25
                    Case 1
                        Return 0.375
                    Case 1.25, 1.3
                        Return 0.5
                    Case 1.5, 1.6
                        Return 0.625
                    Case 2
                        Return 0.75
                    Case 2.25, 2.3
                        Return 0.875
                    Case 3
                        Return 1
                End Select

            Case Else '====================================================================  Inches
        End Select


    End Function

    ''' <summary>
    ''' Works the same in either units mode. Values that are not listed, such as 0.7, return 0, and
    ''' both 0.64 and 0.625 map to 1.6.
    ''' </summary>
    Friend Function ConvertINCM(ByVal dSetting As Double) As Double
        'used to convert the allowances from in. to cm.

        Select Case dSetting
            Case 0
                Return 0
            Case 0.125
                Return 0.3
            Case 0.25
                Return 0.6
            Case 0.375
                Return 1
            Case 0.5
                Return 1.3
            Case 0.64, 0.625
                Return 1.6
            Case 0.75, 0.8
                Return 2
            Case 0.875
                Return 2.3
            Case 1
                Return 3
        End Select

    End Function

    ''' <summary>
    ''' Returns the seam allowance as display text: unchanged in inch mode, and otherwise mapped to
    ''' its centimetre equivalent.
    ''' </summary>
    Friend Function GetSeamsByUnits() As String

        Select Case udtGlobal.iUnits
            Case enumUnits.Inches '== Inches

                Return udtSetting.SeamAll.ToString

            Case Else

                ' The pairs of inch values allow for nearby rounded settings; for example, 0.4 is
                ' treated like 0.375 and gives "1".
                Select Case udtSetting.SeamAll
                    Case 0
                        Return "0"
                    Case 0.125, 0.2
                        Return "0.3"
                    Case 0.25, 0.3
                        Return "0.6"
                    Case 0.375, 0.4
                        Return "1"
                    Case 0.5
                        Return "1.3"
                    Case 0.6, 0.625, 0.7
                        Return "1.6"
                    Case 0.75, 0.8
                        Return "2"
                    Case 0.875, 0.9
                        Return "2.3"
                    Case 1
                        Return "2.5"
                    ' Any seam value not listed falls back to "1.6".
                    Case Else
                        Return "1.6"
                End Select

        End Select


    End Function

    ''' <summary>
    ''' Deletes the component library DLLs named below from gsSystemPath, for both release lines
    ''' listed. Each file is checked before deletion, so missing files are skipped.
    ''' </summary>
    Friend Sub KillOldFiles()

        Try
            Dim filespec As String

            ' A file that cannot be deleted, for example because it is loaded, throws here and
            ' ends the whole sequence, so later files in the list are left in place.
            filespec = gsSystemPath & "\" & "DevExpress.BonusSkins.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Data.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Data.Desktop.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Dialogs.v21.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Images.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Office.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Office.v21.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.PDF.v21.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.PDF.v21.2.Drawing.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Printing.v21.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.RichEdit.v21.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.RichEdit.v21.2.Export.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Utils.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraBars.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraDialogs.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraEditors.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraNavBar.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraPrinting.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraRichEdit.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraTreeList.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Sparkline.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Sparkline.v21.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraGrid.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraLayout.v21.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Pdf.v21.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraRichEdit.v21.2.Extensions.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            '====== 23.2

            filespec = gsSystemPath & "\" & "DevExpress.BonusSkins.v23.2.dll"
            ' The second release line uses the same check-and-delete pattern, so a failure in the
            ' first group means none of this group is attempted.
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Data.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Data.Desktop.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Dialogs.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Drawings.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Images.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Office.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Office.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.PDF.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.PDF.v23.2.Drawing.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Printing.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.RichEdit.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.RichEdit.v23.2.Export.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Utils.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Sparkline.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Sparkline.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.Pdf.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraBars.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraDialogs.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraEditors.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraNavBar.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraGrid.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraLayout.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraPrinting.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraRichEdit.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraRichEdit.v23.2.Extensions.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraTreeList.v23.2.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

            filespec = gsSystemPath & "\" & "DevExpress.XtraWizard.v23.2.Core.dll"
            If File.Exists(filespec) Then
                Kill(filespec)
            End If

        Catch ex As Exception
            ' Errors are only logged, with no dialog, so the user is not told about a deletion
            ' that failed.
            Dim sProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcedure, ex)
            Exit Sub
        End Try


    End Sub

End Module
