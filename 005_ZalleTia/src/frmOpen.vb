' Lets the user pick a drawing file from one of three sources: a folder tree with its file list, a
' recent-files list, or the backup folder. It previews the choice in the embedded CAD1 control,
' then opens or merges the file into the active drawing gActiveCAD. Load fills all three sources.
' Selecting a tree node fills that node's subfolders and the file list, and selecting a file loads
' a preview. The selection handlers set the shared flags and file names, and OpenFile and
' btnDelete read them. OpenFile hides the form, loads or merges the file, resets undo, tidies the
' drawing and disposes the form.
Imports System.IO
Imports System.Runtime.InteropServices
Imports DevExpress.Skins
Imports DevExpress.Utils

Public Class frmOpen

    ''' <summary>
    ''' Used by btnDelete. OpenFile declares locals with the same names, which shadow these fields
    ''' there.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Set True by a recent-list selection and False by a file-list click or a backup selection.
    ''' OpenFile branches only on this flag, and every other case reads from lvwFiles.
    ''' </summary>
    Private bRecentFile As Boolean = False
    Private bBackUpFile As Boolean = False
    ''' <summary>
    ''' Folder whose files getFiles last listed. OpenFile stores it as LastOpenPath and CurrPath.
    ''' lvwFiles_Click and lstRecentFiles_SelectedIndexChanged declare a local of the same name that
    ''' hides this field.
    ''' </summary>
    Private sPathName As String
    ''' <summary>
    ''' Starts True so that SelectedIndexChanged events raised while Load fills and resets the lists
    ''' do not trigger a preview.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Result slot written by SearchForNode and read by LoadOpenFilesTreeView after a True return.
    ''' </summary>
    Private SearchNode As TreeNode = Nothing
    Dim varDirectory As String
    ''' <summary>
    ''' Full path of the file most recently previewed from any of the three sources. btnDelete
    ''' deletes this file and then empties the field.
    ''' </summary>
    Private sDeleteFileName As String
    ''' <summary>
    ''' Page index set by tabOpen_SelectedPageChanged. In btnDelete and btnFolder, 2 selects the
    ''' backup handling, 1 the recent-list refresh in btnDelete, and anything else the folder tree.
    ''' </summary>
    Private iTabSelected As Integer = 0
    ''' <summary>
    ''' Tree folder recorded at preview time. After a delete with the tree tab active, it becomes
    ''' LastOpenPath before the tree is rebuilt.
    ''' </summary>
    Private sTempOpenPath As String
    Private Sub frmOpen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' 2084 is the same tool value that OpenFile handles as a merge, so the button caption
            ' matches what OpenFile will do.
            Select Case glCurrUserTool
                Case 2084
                    Text = udtGlobal.ProgramTitle & ": Merge File"
                    btnOpen.Caption = "Merge"
                Case Else
                    Text = udtGlobal.ProgramTitle & ": Open File"
                    btnOpen.Caption = "Open"
            End Select
            CAD1.SetConstructionPoint(False)
            CAD1.RedrawTool()
            CAD1.ShowScrollBars(False)
            CAD1.SetAutoFocus(False)
            ' Loading the tree selects a drive node, which raises AfterSelect and fills lvwFiles,
            ' so the file list is populated by this call as well.
            LoadOpenFilesTreeView()
            LoadRecentFilesTree()
            LoadBackUpFilesTree(gsBackUpPath)
            chkRotate.Checked = udtGlobal.RotateOnOpenFlag
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        Finally
            ' Cleared in Finally so the list selection handlers work even if a load step failed.
            bIsLoading = False
        End Try

    End Sub

    Private Sub tabOpen_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabOpen.SelectedPageChanged
        Try
            If e.Page Is tabOpen.TabPages(0) Then
                iTabSelected = 0
            ElseIf e.Page Is tabOpen.TabPages(1) Then
                iTabSelected = 1
            ElseIf e.Page Is tabOpen.TabPages(2) Then
                iTabSelected = 2
            End If
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    Private Sub tvOpenFiles_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvOpenFiles.AfterSelect
        Try
            ' Tag holds a full folder path, or the literal "Computer" for the root that groups the
            ' drives.
            Dim sPath = tvOpenFiles.SelectedNode.Tag.ToString
            If sPath IsNot Nothing Then
                If CheckIllegalChars(sPath) Then
                    Exit Sub
                End If
                ' The Computer node's children are the drives added at load, so only real folders
                ' are re-read.
                If sPath IsNot "Computer" Then
                    ' Children are cleared before subDirs so reselecting a folder does not add its
                    ' subfolders twice. subDirs adds under SelectedNode, which is this node.
                    tvOpenFiles.SelectedNode.Nodes.Clear()
                    subDirs(sPath)
                    getFiles(sPath)
                End If
                tvOpenFiles.SelectedImageIndex = 6
            End If
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Tags of four characters or fewer are treated as drive roots: "C:\" (length 3) gets
    ''' DriveImageIndex. A longer tag such as "C:\Data" gets image 5 and selected image 6.
    ''' </summary>
    Private Sub SetTVIcon(Nodx As TreeNode)
        If Len(Nodx.Tag) <= 4 Then
            Nodx.ImageIndex = DriveImageIndex(Nodx.Tag.ToString)
            Nodx.SelectedImageIndex = Nodx.ImageIndex
        Else
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 6
        End If
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        OpenFile()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick
        ' Disposes the form without touching gActiveCAD, so the preview is simply discarded.
        Me.Dispose()
    End Sub

    '***********************************************
    '*  TREEVIEW ROUTINES
    '***********************************************

    Private Sub LoadOpenFilesTreeView()

        ' Rebuilds the tree from nothing: three folder shortcuts, a Computer node holding every
        ' logical drive, then a walk that reopens a stored folder path one level at a time.
        Dim j As Integer
        Dim i As Integer
        Dim x As Integer = 0
        Dim folderNode As TreeNode = Nothing
        Dim computerNode As TreeNode = Nothing
        ' Static keeps the value between calls, but it is reassigned below before each use.
        Static sPath As String
        ' With Resume Next, a failing statement is skipped and the next one runs. A restore path
        ' that cannot be followed leaves the tree partly expanded instead of raising an error.
        On Error Resume Next
        tvOpenFiles.Nodes.Clear()
        Dim TheDrives As String() = Directory.GetLogicalDrives()
        folderNode = tvOpenFiles.Nodes.Add("Desktop")
        folderNode.Tag = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        folderNode.ImageIndex = 8
        folderNode.SelectedImageIndex = 8
        folderNode = tvOpenFiles.Nodes.Add("Documents")
        folderNode.Tag = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        folderNode.ImageIndex = 5
        folderNode.SelectedImageIndex = 6
        folderNode = tvOpenFiles.Nodes.Add("Downloads")
        folderNode.Tag = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        folderNode.ImageIndex = 2
        folderNode.SelectedImageIndex = 2
        computerNode = tvOpenFiles.Nodes.Add("Computer")
        computerNode.Tag = "Computer"
        computerNode.ImageIndex = 9
        computerNode.SelectedImageIndex = 9
        For i = TheDrives.GetLowerBound(0) To TheDrives.GetUpperBound(0)
            folderNode = computerNode.Nodes.Add(TheDrives(i))
            folderNode.Tag = TheDrives(i)
            SetTVIcon(folderNode)
            ' C:\ (the root "/" where there are no drive letters) is selected by default. Selecting
            ' it raises AfterSelect, which fills its subfolders and the file list.
            If LCase(folderNode.Tag) = "c:\" OrElse folderNode.Tag = "/" Then
                tvOpenFiles.SelectedNode = folderNode
                tvOpenFiles.SelectedNode.EnsureVisible()
                tvOpenFiles.SelectedNode.Expand()
            End If
        Next i
        ' GetSubNodes returns a count and fills FileNodes with path segments. For segments "C:",
        ' "Data", "Jobs", the first search is "C:\Data". Selecting that node raises AfterSelect,
        ' which adds its children so "C:\Data\Jobs" can then be found. A segment that is not found
        ' leaves sPath unchanged, so later passes search the same path again.
        Dim iItemCount As Integer = GetSubNodes()
        sPath = FileNodes(x) & "\" & FileNodes(x + 1)
        For j = 0 To iItemCount - 1 Step 1
            If SearchForNode(sPath) Then
                tvOpenFiles.SelectedNode = SearchNode
                tvOpenFiles.SelectedNode.Expand()
                tvOpenFiles.SelectedNode.EnsureVisible()
                If tvOpenFiles.SelectedNode Is Nothing Then Exit Sub
                varDirectory = tvOpenFiles.SelectedNode.Tag
                ' A bare "C:\" gets no segment appended. Otherwise the segment after the current
                ' one, FileNodes(x + 2), is added for the next pass.
                If sPath.ToUpper = "C:\" Then
                Else : sPath = sPath & "\" & FileNodes(x + 2)
                End If
            End If
            x += 1
        Next j
    End Sub

    ''' <summary>
    ''' GetRecentFiles fills gsRecentFiles. Slots 0 to 19 are scanned, and empty slots and files
    ''' that no longer exist are left out.
    ''' </summary>
    Private Sub LoadRecentFilesTree()

        GetRecentFiles()
        lstRecentFiles.Items.Clear()
        Dim x As Integer
        For x = 0 To 19
            If gsRecentFiles(x) <> String.Empty Then
                If File.Exists(gsRecentFiles(x)) Then
                    lstRecentFiles.Items.Add(gsRecentFiles(x))
                End If
            End If
        Next x
        ' No selection is made, so nothing is previewed until the user clicks.
        lstRecentFiles.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Lists bare file names, not paths. The backup selection handler rebuilds the path from
    ''' gsBackUpPath, so Path has to be that same folder. The list is cleared only after GetFiles
    ''' succeeds, so a missing folder leaves the old items and shows an error dialog.
    ''' </summary>
    Private Sub LoadBackUpFilesTree(Path As String)

        Dim sFilePath As String
        Try
            Dim arrfiles As String() = Directory.GetFiles(Path)
            lstBackUpFiles.Items.Clear()
            For Each sFilePath In arrfiles
                Dim backUpFile As System.IO.FileInfo = New System.IO.FileInfo(sFilePath)
                Dim sName As String = backUpFile.Name
                lstBackUpFiles.Items.Add(sName)
            Next
            lstBackUpFiles.SelectedIndex = -1
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Previews the clicked file in CAD1. The full name is built from the selected tree node's
    ''' folder plus the item text, and the preview source is recorded for OpenFile and btnDelete.
    ''' </summary>
    Private Sub lvwFiles_Click(sender As Object, e As EventArgs) Handles lvwFiles.Click
        Dim sExt As String
        Dim bSuccess As Boolean
        Dim sPathName As String
        Dim sFileName As String

        sPathName = tvOpenFiles.SelectedNode.Tag
        Try
            ' The preview is cleared before the count check, so a click that leaves other than
            ' exactly one item selected blanks it.
            CAD1.ClearDrawing()
            If lvwFiles.SelectedItems.Count = 1 Then
                sFileName = sPathName & "\" & lvwFiles.SelectedItems(0).Text
                sTempOpenPath = sPathName
                sDeleteFileName = sFileName
                bRecentFile = False
                sExt = GetFileExtension(sFileName).ToLower()
                bSuccess = CAD1.LoadLAS(sFileName)
                CAD1.ZoomAllTool()
            End If
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Recent items already hold full paths. sTempOpenPath still comes from the tree's selected
    ''' folder, not from the recent file's own folder.
    ''' </summary>
    Private Sub lstRecentFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRecentFiles.SelectedIndexChanged
        Dim sFileName As String, sFileExt As String, bSuccess As Boolean
        Dim sPathName As String
        If bIsLoading Then Exit Sub
        sPathName = tvOpenFiles.SelectedNode.Tag
        CAD1.ClearDrawing()
        If lstRecentFiles.SelectedItems.Count = 1 Then
            sFileName = lstRecentFiles.SelectedItem.ToString()
            sTempOpenPath = sPathName
            sDeleteFileName = sFileName
            sFileExt = GetFileExtension(sFileName).ToLower()
            bSuccess = CAD1.LoadLAS(sFileName)
            CAD1.ZoomAllTool()
        End If
        ' These flags are set even when no item is selected, so OpenFile then reads
        ' lstRecentFiles.Text.
        bRecentFile = True
        bBackUpFile = False
    End Sub

    Private Sub lstBackUpFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstBackUpFiles.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        CAD1.ClearDrawing()
        If lstBackUpFiles.SelectedItems.Count = 1 Then
            ' No separator is inserted; the list item name is joined directly onto gsBackUpPath.
            Dim sFileName As String =
                   gsBackUpPath + lstBackUpFiles.SelectedItem.ToString
            sDeleteFileName = sFileName
            CAD1.LoadLAS(sFileName)
            CAD1.ZoomAllTool()
        End If
        bRecentFile = False
        bBackUpFile = True
    End Sub

    ''' <summary>
    ''' Returns 3 for any drive name.
    ''' </summary>
    Private Function DriveImageIndex(ByVal driveName As String) As Integer

        Return 3

    End Function

    ''' <summary>
    ''' Returns True when FindNode found a node, leaving that node in SearchNode for the caller.
    ''' </summary>
    Public Function SearchForNode(ByVal strNodeTag As String) As Boolean
        SearchForNode = False

        'Find The treenode matching the input string.
        SearchNode = FindNode(strNodeTag)
        If (Not SearchNode Is Nothing) Then SearchForNode = True
    End Function

    ''' <summary>
    ''' Depth-first over the root nodes, children before the next sibling, returning the first node
    ''' whose Tag string equals strNodeTag. Only nodes already added are searched, and a folder's
    ''' children exist only after it has been selected. An exception inside the search is logged
    ''' without a dialog and Nothing is returned.
    ''' </summary>
    Private Function FindNode(ByVal strNodeTag As String) As TreeNode
        'Find The treenode matching the input string.
        FindNode = Nothing
        Try
            For Each nodeItem As TreeNode In tvOpenFiles.Nodes
                If (nodeItem.Tag.ToString() = strNodeTag) Then
                    FindNode = nodeItem
                    Exit Function
                Else
                    FindNode = FindNodeRecursive(nodeItem, strNodeTag)
                    If (Not FindNode Is Nothing) Then Exit Function
                End If
            Next
            FindNode = Nothing
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try


    End Function

    ''' <summary>
    ''' Same pre-order search over one subtree. It has no handler of its own, so exceptions pass up
    ''' to FindNode.
    ''' </summary>
    Private Function FindNodeRecursive(ByVal n As TreeNode, ByVal strNodeTag As String) As TreeNode
        FindNodeRecursive = Nothing

        'Find the Treenode recursively
        For Each nodeItem As TreeNode In n.Nodes
            If (nodeItem.Tag.ToString() = strNodeTag) Then
                FindNodeRecursive = nodeItem
                Exit Function
            Else
                FindNodeRecursive = FindNodeRecursive(nodeItem, strNodeTag)
                If (Not FindNodeRecursive Is Nothing) Then Exit Function
            End If
        Next
        FindNodeRecursive = Nothing


    End Function

    ''' <summary>
    ''' Adds to the tree's SelectedNode, not to a node looked up from Path, so the caller must
    ''' select the matching node first. An unreadable folder throws from GetDirectories before
    ''' anything is added and is logged without a dialog.
    ''' </summary>
    Private Sub subDirs(ByVal Path As String)
        'this function searches the selected folders for 
        'subfolders, and adds them to the subnode of the
        'current select folder
        Try
            Dim arrSubDirs As String() = Directory.GetDirectories(Path)
            Dim tempNode As TreeNode = Nothing
            For Each dirName As String In arrSubDirs
                Dim subDir As New DirectoryInfo(dirName)
                Dim sDirName As String = subDir.Name
                tempNode = Me.tvOpenFiles.SelectedNode.Nodes.Add(sDirName)
                tempNode.ImageIndex = 5
                tempNode.Tag = dirName
            Next
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only names accepted by IsFileExtensionValid are listed. Each row shows the name and the
    ''' last-write date, and the row Tag keeps the full path. sPathName changes only after GetFiles
    ''' succeeds.
    ''' </summary>
    Private Sub getFiles(ByVal Path As String)

        'this function adds the files that are currently
        'in the selected folder to the listview
        'first we remove the extant files
        Dim sItem As String
        Try
            Dim arrFiles As String() = Directory.GetFiles(Path)
            lvwFiles.Items.Clear()
            sPathName = Path
            For Each sItem In arrFiles
                Dim objItem As New System.Windows.Forms.ListViewItem()
                Dim fileInfo As System.IO.FileInfo
                fileInfo = New System.IO.FileInfo(sItem)
                Dim sFileName As String = fileInfo.Name
                If IsFileExtensionValid(fileInfo.Name) Then
                    ' Date part only, formatted as the current culture's short date.
                    Dim sLastMod = fileInfo.LastWriteTime.Date.ToShortDateString()
                    objItem.Text = sFileName
                    objItem.SubItems.Add(sLastMod)
                    lvwFiles.Items.Add(objItem).Tag = sItem
                    objItem = Nothing
                End If
            Next
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Static sorter survives between clicks, so InvertSortOrder flips the order each time. The
    ''' first click assigns the sorter, which sorts the list; later clicks re-sort with the updated
    ''' column and order. The column type is detected again from its contents on every click.
    ''' </summary>
    Private Sub lvwFiles_ColumnClick(sender As Object,
                    ByVal e As ColumnClickEventArgs) _
            Handles lvwFiles.ColumnClick
        ' Create an instance of a ListView column sorter and assign it 
        ' to the ListView control.
        Static sorter As ListViewItemSorterClass
        If sorter Is Nothing Then _
            sorter = New ListViewItemSorterClass
        sorter.CultureInfoName = "iv"
        sorter.Column = e.Column

        ' Determine what the last sort order was and change it.
        sorter.ColumnType = sorter.DetectColumnType(
            lvwFiles, e.Column)
        sorter.CompareMethod = CompareMethod.Binary
        sorter.CompareFromLeftToDiff = False
        sorter.InvertSortOrder()

        ' Perform the sort with these new sort options.
        If lvwFiles.ListViewItemSorter Is Nothing Then
            lvwFiles.ListViewItemSorter = sorter
        Else
            lvwFiles.Sort()
        End If
    End Sub

    Private Sub chkRotate_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkRotate.CheckedChanged
        ' Written to the global setting at once; OpenFile also copies the checkbox value again
        ' before loading.
        udtGlobal.RotateOnOpenFlag = chkRotate.Checked
    End Sub

    ''' <summary>
    ''' On the backup tab, opens the fixed BackUp folder under gsSystemPath. On every other tab,
    ''' including the recent list, opens the tree's selected folder.
    ''' </summary>
    Private Sub btnFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFolder.ItemClick
        Dim sSelPath As String = tvOpenFiles.SelectedNode.Tag
        Try
            Select Case iTabSelected
                Case 2
                    System.Diagnostics.Process.Start("explorer.exe", gsSystemPath & "\Patterns\BackUp\")
                Case Else
                    System.Diagnostics.Process.Start("explorer.exe", sSelPath)
            End Select
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' An empty sDeleteFileName means no file has been previewed. The code treats a Yes answer
    ''' (MsgYes) as the confirmation. Kill removes the file permanently, and the name is cleared
    ''' so a second click does nothing.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        Try
            If sDeleteFileName <> String.Empty Then
                sMsg = "This command cannot be undone.  Delete print layout " &
                       sDeleteFileName & " ?"
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                If iResponse = MsgYes Then
                    Kill(sDeleteFileName)
                    sDeleteFileName = String.Empty
                    ' After a delete, only the list for the active tab is rebuilt.
                    Select Case iTabSelected
                        Case 2
                            LoadBackUpFilesTree(gsBackUpPath)
                        Case 1
                            ' Same rebuild as LoadRecentFilesTree. The deleted file drops out
                            ' because File.Exists now fails for it.
                            GetRecentFiles()
                            lstRecentFiles.Items.Clear()
                            Dim x As Integer
                            For x = 0 To 19
                                If gsRecentFiles(x) <> String.Empty Then
                                    If File.Exists(gsRecentFiles(x)) Then
                                        lstRecentFiles.Items.Add(gsRecentFiles(x))
                                    End If
                                End If
                            Next x
                            lstRecentFiles.SelectedIndex = -1
                        Case Else
                            ' LastOpenPath is set before the tree is rebuilt. The rebuild
                            ' reselects a drive, and AfterSelect reloads lvwFiles.
                            udtGlobal.LastOpenPath = sTempOpenPath
                            LoadOpenFilesTreeView()
                    End Select
                    ' The preview showed the deleted file, so it is cleared.
                    CAD1.ClearDrawing()
                    CAD1.RedrawTool()
                End If
            End If
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try
    End Sub

    Private Sub lblScreen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles lblScreen.ItemClick
        ' Only sets the global flag; the file list is not reloaded here.
        gbShowAllFiles = True
    End Sub

    ''' <summary>
    ''' Opens or merges the chosen file into gActiveCAD according to glCurrUserTool. It then resets
    ''' undo to a fresh level-0 snapshot, handles saved layouts or the rotate option, cleans up the
    ''' drawing and disposes the form.
    ''' </summary>
    Private Sub OpenFile()

        Dim sMsg As String
        Dim iResponse As Integer
        Dim pCurrCenterBP As New Point2d
        Dim ptResult As New Point2d
        Dim PtCurr As New Point2d
        Dim sBackUpFileName As String
        Dim sFileName As String
        Dim sSelPath As String
        Dim sFileExt As String
        Dim bSuccess As Boolean
        sSelPath = tvOpenFiles.SelectedNode.Tag

        Try
            If bRecentFile Then
                ' The recent branch takes the full path from the list text, and the drawing's
                ' folder becomes the file's own directory.
                sFileName = Trim(lstRecentFiles.Text)
                Hide()
                sBackUpFileName = GetFileNameWithoutExtension(sFileName)
                sFileExt = GetFileExtension(sFileName).ToLower()
                sPathName = Path.GetDirectoryName(sFileName)
                udtGlobal.LastOpenPath = sPathName
                UpdateSettings()
            Else
                ' Backup selections also arrive here, since only bRecentFile selects the other
                ' branch.
                If lvwFiles.SelectedItems.Count = 0 Then
                    sMsg = "Please select a PatternMaster .las file to open."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
                Me.Hide()
                sBackUpFileName = lvwFiles.SelectedItems(0).Text
                sFileName = sSelPath & "\" & lvwFiles.SelectedItems(0).Text
                sFileExt = GetFileExtension(sFileName).ToLower()
                udtGlobal.LastOpenPath = sPathName
                UpdateSettings()
            End If
            udtGlobal.RotateOnOpenFlag = chkRotate.Checked
            ' With no tool active, the call is treated as an open-drawing request.
            If glCurrUserTool = menuID.gNO_TOOL Then glCurrUserTool = UserTools.gUSER_TOOL_OPEN_DRAWING
            Select Case glCurrUserTool
                Case 2086
                    ' A drawing that already has content gets a choice. Yes clears it and loads
                    ' the file; No merges the file beside the existing objects.
                    If gActiveCAD.IsDrawingEmpty = False Then
                        sMsg = "Clear the drawing screen before opening file?"
                        iResponse = CustomBox(sMsg, MsgBoxYesNo)
                        If iResponse = MsgYes Then
                            gActiveCAD.ClearDrawing()
                            gActiveCAD.RedrawTool()
                            ' Only .las and .lyt are loaded; any other extension leaves the
                            ' cleared drawing empty.
                            If sFileExt = ".las" OrElse sFileExt = ".lyt" Then
                                bSuccess = gActiveCAD.LoadLAS(sFileName)
                            End If
                            frmYardage.lblCurrLengthIns.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                            frmYardage.lblCurrWidth.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                            frmYardage.lblSpreadType.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                            ' A fresh load zeroes the fabric width, length and selvages and sets
                            ' SpreadType to -1, so no layout is considered set.
                            udtLayout.FWidth = 0
                            udtLayout.FLength = 0
                            udtLayout.TopSelvage = 0
                            udtLayout.BottomSelvage = 0
                            udtLayout.SpreadType = -1
                            gbStyleSaved = True
                            gbLayoutSet = False
                        Else
                            ' The merge point is taken from the zoom after selecting everything,
                            ' shifted right by one. If GetCurrentZoomBP gives PtCurr.X = 40, the
                            ' file merges at X = 41.
                            bSuccess = gActiveCAD.SelectAll()
                            gActiveCAD.ZoomSelectedTool()
                            GetCurrentZoomBP(pCurrCenterBP, PtCurr)
                            PtCurr.X = PtCurr.X + 1
                            ptResult.X = PtCurr.X
                            gActiveCAD.MergeDXFWithPoint(sFileName, ptResult.X, ptResult.Y)
                        End If
                    Else
                        If sFileExt = ".las" OrElse sFileExt = ".lyt" Then
                            bSuccess = gActiveCAD.LoadLAS(sFileName)
                        End If
                    End If

                    gbDrawingHasChanged = False
                    udtGlobal.CurrPath = sPathName & "\"
                    ' On the recent branch this name has its extension removed; on the file-list
                    ' branch it is the item text, extension included.
                    gsDrawingName = sBackUpFileName
                    frmYardage.sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                    gsBackUpName = sFileName
                    ' The recent list is re-read before the opened file is written into it.
                    GetRecentFiles()
                    WriteRecentFiles(sFileName)
                Case 2084
                    If Not gActiveCAD.IsDrawingEmpty Then
                        bSuccess = gActiveCAD.SelectAll()
                        gActiveCAD.ZoomSelectedTool()
                        GetCurrentZoomBP(pCurrCenterBP, PtCurr)
                        PtCurr.X = PtCurr.X + 1
                        ptResult.X = PtCurr.X
                    End If
                    ' With an empty drawing, ptResult keeps the value it was created with, and the
                    ' file merges there.
                    gActiveCAD.MergeDXFWithPoint(sFileName, ptResult.X, ptResult.Y)
            End Select
            ' Undo restarts at level 0: old temporary files are removed and the current drawing is
            ' saved as TempUndo0.las.
            giUndoLevel = 0
            KillTempFiles()
            Dim sTempFileName As String =
                       gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las"
            bSuccess = gActiveCAD.SaveLAS(sTempFileName)
            ' Data on the lyLayout layer marks a saved layout. Answering Yes erases the walls,
            ' stripe/plaid and text and renames the drawing to "Drawing 1".
            If frmYardage.CAD1.GetLayerHasData(lyLayout) Then
                gbLayoutSet = True
                sMsg =
                   "You have a selected a saved layout. To edit a saved layout, the fabric rectangle and layout text will be deleted.  Do you wish to edit the saved layout?"
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                If iResponse = MsgYes Then
                    EraseWalls()
                    EraseStripePlaid()
                    EraseText()
                    gsDrawingName = "Drawing 1"
                    frmYardage.sbDrawingName.Caption = "Drawing Name: Drawing 1"
                    gsBackUpName = "Drawing 1"
                    gbLayoutSet = False
                End If
            Else
                ' The rotate option applies only when no saved layout is present. Everything is
                ' turned 90 degrees about the origin.
                If udtGlobal.RotateOnOpenFlag Then
                    bSuccess = gActiveCAD.SelectAll()
                    ptResult.X = 0
                    ptResult.Y = 0
                    RotateSelectedBP(ptResult, DEG2RAD(90))
                    bSuccess = gActiveCAD.DeSelectAll()
                End If
            End If
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            ' The tool is reset so the next open starts from the default case.
            glCurrUserTool = menuID.gNO_TOOL
            bSuccess = gActiveCAD.DeSelectAll()
            DeleteInvalidObjects()
            gActiveCAD.ZoomAllTool()
            Me.Dispose()
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProc, ex)
        End Try

    End Sub


End Class
