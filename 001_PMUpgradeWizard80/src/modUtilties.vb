' Shared helpers. GetDataSources identifies the installed program from the .ini file present in
' the install folder, fills udtGlobal and builds the gsChartsTO connection string; GetCodes and
' GetPKIndex give per-program passwords and per-table key names. CustomBox drives the shared
' frmDialog and returns what its buttons store in intMsgReturn. Two recursive copiers mirror
' folder trees, and NormalizePath, InstrCount and GetSubNodes measure and split backslash paths
' into FileNodes.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.IO
Imports FocusedTextBox

Module modUtilties
    Friend gsCurrCulture As String = ""
    'Constant for spaces
    Friend Const aSPC As Integer = 32

    ''' <summary>
    ''' GetSubNodes resizes this to one slot per backslash plus one, so the 20 holds only until its
    ''' first call.
    ''' </summary>
    Friend FileNodes(20) As String

    ''' <summary>
    ''' Returns the fixed primary-key index name of six known tables; any other name gives an empty
    ''' string.
    ''' </summary>
    Friend Function GetPKIndex(ByVal sTableName As String) As String

        Select Case sTableName

            Case "StyleOptions"
                Return "PK__StyleOptions__000000000000825C"
            Case "StyleSettings"
                Return "PK__StyleSettings__0000000000008274"
            Case "StyleSettings2"
                Return "PK__StyleSettings2__000000000000827E"
            Case "StyleText"
                Return "PK__StyleText__0000000000008287"
            Case "StylePhotos"
                Return "PK__StylePhotos__0000000000008A9E"
            Case "Charts"
                Return "PK__Charts__0000000000008265"
            Case Else
                Return ""
        End Select

    End Function
    ''' <summary>
    ''' Chooses the password by udtGlobal.Program, so GetDataSources must run first; an unmatched
    ''' code leaves sPassword as passed in.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String)

        Select Case udtGlobal.Program

            Case "PMB8"
                sPassword = "<PMB8_DB_PASSWORD>"

            Case "PMK8"
                sPassword = "<PMK8_DB_PASSWORD>"

            Case "PMC8"
                sPassword = "<PMC8_DB_PASSWORD>"


            Case "PMT8"
                sPassword = "<PMT8_DB_PASSWORD>"

            Case "PMV8"
                sPassword = "<PMV8_DB_PASSWORD>"

        End Select
    End Sub

    ''' <summary>
    ''' Probes PMB8, PMK8, PMC8, PMT8 then PMV8 .ini files and takes the first found, so a folder
    ''' holding several resolves to the earliest in that order.
    ''' </summary>
    Friend Sub GetDataSources()
        Dim sPass As String = ""

        If File.Exists(gsSystemPath & "\PMB8.ini") Then
            udtGlobal.Program = "PMB8"
            udtGlobal.ProgramAbbr = "PMB"
            udtGlobal.ProgramFlag = PMB
            udtGlobal.ProgramShortName = "Boutique"
            sPass = "<PMB8_DB_PASSWORD>"

        ElseIf File.Exists(gsSystemPath & "\PMK8.ini") Then
            udtGlobal.Program = "PMK8"
            udtGlobal.ProgramAbbr = "PMK"
            udtGlobal.ProgramFlag = PMK
            udtGlobal.ProgramShortName = "Knits"
            sPass = "<PMK8_DB_PASSWORD>"

        ElseIf File.Exists(gsSystemPath & "\PMC8.ini") Then
            udtGlobal.Program = "PMC8"
            udtGlobal.ProgramAbbr = "PMC"
            udtGlobal.ProgramFlag = PMC
            udtGlobal.ProgramShortName = "Child's Play"
            sPass = "<PMC8_DB_PASSWORD>"

        ElseIf File.Exists(gsSystemPath & "\PMT8.ini") Then
            udtGlobal.Program = "PMT8"
            udtGlobal.ProgramAbbr = "PMT"
            udtGlobal.ProgramFlag = PMT
            udtGlobal.ProgramShortName = "Tailor Made"
            sPass = "<PMT8_DB_PASSWORD>"

        ElseIf File.Exists(gsSystemPath & "\PMV8.ini") Then
            udtGlobal.Program = "PMV8"
            udtGlobal.ProgramAbbr = "PMV"
            udtGlobal.ProgramFlag = PMV
            udtGlobal.ProgramShortName = "Curves"
            sPass = "<PMV8_DB_PASSWORD>"

        End If

        ' With PMB8.ini found this is "PMB8Charts.sdf" under gsNewDBPath; with no .ini file the
        ' udtGlobal fields keep their earlier values.
        Dim sSDFName As String = udtGlobal.ProgramAbbr & "8Charts.sdf"

        'SQL Table Charts
        gsChartsTO = "Data Source=" & gsNewDBPath & sSDFName & ";" &
                     "Password=" & sPass & ";"
    End Sub
    ''' <summary>
    ''' Recursively copies every file and subfolder, overwriting same-named files; subfolders are
    ''' created, but the top-level FolderTo is not created here.
    ''' </summary>
    Friend Sub CopyFilesAndFolders(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        Dim subFiles() As String
        Dim subFolders() As String

        subFiles = Directory.GetFiles(FolderFrom.FullName)
        subFolders = Directory.GetDirectories(FolderFrom.FullName)

        ' The listing above is outside this Try, so a nested call that cannot list its folder
        ' throws into the parent's handler, which reports it and skips the parent's remaining
        ' items.
        Try
            'copy files to destination folder 
            For ctr As Integer = subFiles.GetLowerBound(0) To subFiles.GetUpperBound(0)
                IO.File.Copy(subFiles(ctr), FolderTo.FullName & "\" & New IO.FileInfo(subFiles(ctr)).Name, True)
            Next

            'copy folders to destination folder 
            For ctr As Integer = subFolders.GetLowerBound(0) To subFolders.GetUpperBound(0)
                Dim subFolderName As String = New IO.DirectoryInfo(subFolders(ctr)).Name
                Dim subFolderTo As New IO.DirectoryInfo(FolderTo.FullName & "\" & subFolderName)
                subFolderTo.Create()
                CopyFilesAndFolders(New IO.DirectoryInfo(FolderFrom.FullName & "\" & subFolderName), subFolderTo)
            Next
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Splits udtGlobal.LastOpenPath, which it rewrites normalised, into FileNodes and returns the
    ''' part count: "C:\PM7\Data" gives 3, with "C:", "PM7", "Data" and an unused last slot.
    ''' </summary>
    Friend Function GetSubNodes() As Integer

        Dim i As Integer
        Dim iStart As Integer = 0
        Dim iWhere As Integer = 0
        Dim iDirNodes As Integer

        udtGlobal.LastOpenPath = NormalizePath(udtGlobal.LastOpenPath)
        iDirNodes = InstrCount(udtGlobal.LastOpenPath, "\")

        Dim sWork As String = udtGlobal.LastOpenPath
        Dim sNode As String = ""

        ' ReDim without Preserve drops earlier parts; an empty path gives 0 and no loop passes.
        ReDim FileNodes(iDirNodes)

        For i = 0 To iDirNodes - 1

            If iStart = 0 Then
                iStart = 1
            Else
                iStart = iWhere + 1
            End If

            iWhere = InStr(iStart, sWork, "\")

            If iWhere > 0 Then
                sNode = Mid(sWork, iStart, iWhere - iStart)
            End If

            FileNodes(i) = sNode
        Next i

        Return iDirNodes

    End Function

    ''' <summary>
    ''' Adds one trailing backslash so names can be appended: "C:\PM7" gives "C:\PM7\"; an empty
    ''' path stays empty.
    ''' </summary>
    Friend Function NormalizePath(ByVal strPath As String) As String
        If Not strPath = "" Then
            If Not Right(strPath, 1) = "\" Then 'watch your backslashes
                Return strPath & "\"
            Else
                Return strPath
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same recursive copy as CopyFilesAndFolders without a handler, so the first failure
    ''' propagates to the caller, leaving a partial copy.
    ''' </summary>
    Friend Sub CopyFiles(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        Dim subFiles() As String
        Dim subFolders() As String

        subFiles = Directory.GetFiles(FolderFrom.FullName)
        subFolders = Directory.GetDirectories(FolderFrom.FullName)


        'copy files to destination folder 
        For ctr As Integer = subFiles.GetLowerBound(0) To subFiles.GetUpperBound(0)
            IO.File.Copy(subFiles(ctr), FolderTo.FullName & "\" & New IO.FileInfo(subFiles(ctr)).Name, True)
        Next

        'copy folders to destination folder 
        For ctr As Integer = subFolders.GetLowerBound(0) To subFolders.GetUpperBound(0)
            Dim subFolderName As String = New IO.DirectoryInfo(subFolders(ctr)).Name
            Dim subFolderTo As New IO.DirectoryInfo(FolderTo.FullName & "\" & subFolderName)
            subFolderTo.Create()
            CopyFiles(New IO.DirectoryInfo(FolderFrom.FullName & "\" & subFolderName), subFolderTo)
        Next
    End Sub
    ''' <summary>
    ''' Sets up the shared frmDialog's buttons for the style, shows it modally and returns the value
    ''' the clicked button stored. An unknown style keeps the previous call's buttons, and closing
    ''' the form without a button returns intMsgReturn's earlier value.
    ''' </summary>
    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer

        Select Case bStyle
            Case MsgBoxOk
                With frmDialog
                    .btn0.Visible = True
                    .btn1.Visible = False
                    .btn2.Visible = False
                    .btn3.Visible = False
                End With

            Case MsgBoxYesNo
                With frmDialog
                    .btn0.Visible = False
                    .btn1.Visible = True
                    .btn2.Visible = True
                    .btn3.Visible = False
                End With

            Case MsgBoxYesNoCancel
                With frmDialog
                    .btn0.Visible = False
                    .btn1.Visible = True
                    .btn2.Visible = True
                    .btn3.Visible = True
                End With

        End Select
        'Assign the text
        frmDialog.lblInfo.Text = sInfo
        'message box is visible then hide it
        If frmDialog.Visible Then
            ' ShowDialog throws on an already visible form, so it is hidden first.
            frmDialog.Visible = False
        End If
        'display the message box
        frmDialog.ShowDialog()

        Return intMsgReturn

    End Function
    ''' <summary>
    ''' Replaces each match with itself minus its first character and measures the shrink:
    ''' "C:\PM7\v7" with "7" loses 2 characters, giving 2; an empty source gives 0.
    ''' </summary>
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer

        Dim iLen As Integer = 0
        If Not source = "" Then
            iLen = Len(source) - Len(Replace(source, Search, Mid(Search, 2)))
        End If

        Return iLen
    End Function

End Module
