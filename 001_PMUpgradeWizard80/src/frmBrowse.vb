Imports System.IO

''' <summary>
''' Picks the folder of the previous version. The folder tree fills the path box, which can also be
''' typed in. OK runs VerifyPath on the path; a valid folder is handed to frmUpgrade the same way
''' GetPreviousProgramPath does it, and the form closes. VerifyPath shows its own message for an
''' empty or wrong folder, and the form stays open for another choice.
''' </summary>
Public Class frmBrowse

    Private Sub frmBrowse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            If tvFolders.Nodes.Count = 0 Then
                For Each sDrive As String In Directory.GetLogicalDrives()
                    AddFolderNode(tvFolders.Nodes, sDrive, sDrive)
                Next
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a folder node with one empty child, so that it shows as expandable until it is opened.
    ''' </summary>
    Private Sub AddFolderNode(ByVal oNodes As TreeNodeCollection, ByVal sText As String, ByVal sFolder As String)
        Dim oNode As TreeNode = oNodes.Add(sText)
        oNode.Tag = sFolder
        oNode.Nodes.Add("")
    End Sub

    ''' <summary>
    ''' Lists the subfolders of a node when it is first opened. A folder that cannot be read stays
    ''' empty and is logged.
    ''' </summary>
    Private Sub tvFolders_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles tvFolders.BeforeExpand
        Dim oNode As TreeNode = e.Node
        If oNode.Nodes.Count = 1 AndAlso oNode.Nodes(0).Tag Is Nothing Then
            oNode.Nodes.Clear()
            Try
                Dim sFolders() As String = Directory.GetDirectories(CStr(oNode.Tag))
                Array.Sort(sFolders, StringComparer.OrdinalIgnoreCase)
                For Each sFolder As String In sFolders
                    AddFolderNode(oNode.Nodes, Path.GetFileName(sFolder), sFolder)
                Next
            Catch ex As Exception
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                Call GeneralErrorNoDialog(sProcName, ex)
            End Try
        End If
    End Sub

    Private Sub tvFolders_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvFolders.AfterSelect
        txtPath.Text = CStr(e.Node.Tag)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim sFolder As String = txtPath.Text.Trim()
        Dim bValid As Boolean = False

        VerifyPath(sFolder, bValid)
        If bValid Then
            gsPathFROM = sFolder
            frmUpgrade.txtFolder.Text = sFolder
            frmUpgrade.btnUpgrade.Enabled = True
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
