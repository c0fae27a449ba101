''' <summary>
''' Fills the help form's index and video trees and turns a video node's number into a video file
''' name. SetIndexTree and SetVideosTree add nodes to tvIndex and tvVideos, so LoadHelpControlArrays
''' has to assign those fields first. Both builders share the three node fields below as scratch
''' references, each overwritten by the next Add. Video topics carry Integer Tags 0 to 3 that
''' GetVideoName maps to file names. Neither builder clears its tree, so a second call adds a second
''' copy of its root.
''' </summary>
Module modHelpTrees
    ''' <summary>
    ''' Holds only the node added last; it is reused for every topic, so keep a separate variable if
    ''' a node must be edited after later Adds.
    ''' </summary>
    Dim TopicNode As System.Windows.Forms.TreeNode
    Dim SubTopicNode As System.Windows.Forms.TreeNode
    Dim RootNode As System.Windows.Forms.TreeNode

    ''' <summary>
    ''' Builds one bold root drawn with image 0 and fourteen topics drawn with image 1; only the
    ''' Print Screen topic gets children, sixteen subtopics drawn with image 2, all indexes into the
    ''' tree's ImageList.
    ''' </summary>
    Friend Sub SetIndexTree()
        '******* INSERTION CODE FOR YARDAGE CALCULATOR *******
        RootNode = tvIndex.Nodes.Add("Yardage Calculator   ")
        RootNode.NodeFont = New System.Drawing.Font(tvIndex.Font, System.Drawing.FontStyle.Bold)
        ' A String Tag, unlike the Integer Tags in the video tree; no code here reads it.
        RootNode.Tag = "Yardage"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        TopicNode = RootNode.Nodes.Add("Calculate Yardage")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Group Patterns")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Layout Setup")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Open Files")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Place Text")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Placement Tools")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Print Layout")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("RePrint Layout")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Save Layout")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Save Layout Details")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Show Stripes/Plaids")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("Stripes/Plaids")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        TopicNode = RootNode.Nodes.Add("View/Save Layout Details")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1

        ' Kept in TopicNode while the next sixteen Adds go through TopicNode.Nodes, which is what
        ' nests them under Print Screen.
        TopicNode = RootNode.Nodes.Add("Print Screen")
        TopicNode.ImageIndex = 1
        TopicNode.SelectedImageIndex = 1
        SubTopicNode = TopicNode.Nodes.Add("All to Black")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Assembling the Patterns")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Default Print Settings")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Flip Patterns")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Line Width")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Middle Mouse Button")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Page Numbering")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Pop Up Menu")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Print Button")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Printer Setup")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Registration Marks")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Rotate Patterns")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Scale Patterns")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Select Patterns")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Select Pages")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        SubTopicNode = TopicNode.Nodes.Add("Update Preview")
        SubTopicNode.ImageIndex = 2
        SubTopicNode.SelectedImageIndex = 2
        '***************************************************************

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' Nodes.Item(0) is the tree's first root, which is this root only if the tree was empty
        ' before the call.
        tvIndex.SelectedNode = tvIndex.Nodes.Item(0)

    End Sub
    Friend Sub SetVideosTree()
        RootNode = tvVideos.Nodes.Add("Program")

        ' Tag 0 is also Introduction's Tag, so code that passes the root's Tag to GetVideoName
        ' gets the introduction video.
        RootNode.Tag = 0
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2

        TopicNode = RootNode.Nodes.Add("Introduction")
        TopicNode.ImageIndex = 3
        TopicNode.SelectedImageIndex = 3
        ' Tags 0 to 3 on the four topics match the cases of GetVideoName, so changing one set
        ' means changing the other.
        TopicNode.Tag = 0

        TopicNode = RootNode.Nodes.Add("Style Catalog")
        TopicNode.ImageIndex = 3
        TopicNode.SelectedImageIndex = 3
        TopicNode.Tag = 1

        TopicNode = RootNode.Nodes.Add("Printing")
        TopicNode.ImageIndex = 3
        TopicNode.SelectedImageIndex = 3
        TopicNode.Tag = 2

        TopicNode = RootNode.Nodes.Add("Yardage Calculator")
        TopicNode.ImageIndex = 3
        TopicNode.SelectedImageIndex = 3
        TopicNode.Tag = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        tvVideos.SelectedNode = tvVideos.Nodes.Item(0)

    End Sub
    ''' <summary>
    ''' Returns a bare file name with no folder, for example 2 gives PMPrinting.mp4; any index
    ''' outside 0 to 3, such as 4 or -1, gives an empty string, so an empty result means no video
    ''' matched.
    ''' </summary>
    Friend Function GetVideoName(iMovieIndex As Integer) As String
        Select Case iMovieIndex
            Case 0
                Return ("IntroToPM.mp4")
            Case 1
                Return ("PMStyleCatalog.mp4")
            Case 2
                Return ("PMPrinting.mp4")
            Case 3
                Return ("PMYardageCalculator.mp4")
            Case Else
                Return ("")
        End Select

    End Function


End Module
