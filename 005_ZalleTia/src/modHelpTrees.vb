Module modHelpTrees
    Dim Nodx As System.Windows.Forms.TreeNode
    Dim Nodx2 As System.Windows.Forms.TreeNode
    Dim RootNode As System.Windows.Forms.TreeNode

    Friend Sub SetIndexTree()
        '******* INSERTION CODE FOR YARDAGE CALCULATOR *******
        RootNode = tvIndex.Nodes.Add("Yardage Calculator   ")
        RootNode.NodeFont = New System.Drawing.Font(tvIndex.Font, System.Drawing.FontStyle.Bold)
        RootNode.Tag = "Yardage"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Calculate Yardage")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Group Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Layout Setup")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Open Files")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Place Text")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Placement Tools")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Print Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("RePrint Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Save Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Save Layout Details")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Show Stripes/Plaids")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Stripes/Plaids")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("View/Save Layout Details")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Print Screen")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx2 = Nodx.Nodes.Add("All to Black")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Assembling the Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Default Print Settings")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Flip Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Line Width")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Middle Mouse Button")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Page Numbering")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Pop Up Menu")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Print Button")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Printer Setup")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Registration Marks")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Rotate Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Scale Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Select Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Select Pages")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2 = Nodx.Nodes.Add("Update Preview")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        '***************************************************************

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        tvIndex.SelectedNode = tvIndex.Nodes.Item(0)

    End Sub
    Friend Sub SetVideosTree()
        RootNode = tvVideos.Nodes.Add("Program")

        RootNode.Tag = 0
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Introduction")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = 0

        Nodx = RootNode.Nodes.Add("Style Catalog")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = 1

        Nodx = RootNode.Nodes.Add("Printing")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = 2

        Nodx = RootNode.Nodes.Add("Yardage Calculator")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        tvVideos.SelectedNode = tvVideos.Nodes.Item(0)

    End Sub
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
