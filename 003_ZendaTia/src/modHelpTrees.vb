''' <summary>
''' Builds the three help-browser trees (contents, index and videos) and turns a video node's tag
''' into a video file path. SetContentsTree, SetIndexTree and SetVideosTree each fill one TreeView
''' through the private Fill helpers, called in a strict order. FillRootNode adds a bold top-level
''' node and keeps it in RootNode. FillChildNode1 adds a child under that root and keeps it in Nodx.
''' FillChildNode2 adds a grandchild under Nodx. Because these module fields are shared, every child
''' lands under the root added last and every grandchild under the child added last; in the videos
''' tree each node's Tag holds the index GetVideoName expects.
''' </summary>
Module modHelpTrees
    ''' <summary>
    ''' Child most recently added by FillChildNode1; FillChildNode2 nests grandchildren under it,
    ''' and SetVideosTree sets its Tag right after each FillChildNode1 call.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Grandchild most recently added by FillChildNode2; it is only written, in that helper.
    ''' </summary>
    Private Nodx1 As TreeNode
    ''' <summary>
    ''' Top-level node most recently added by FillRootNode. FillChildNode1 attaches children to it,
    ''' so a root must be added before any child; until then it is Nothing.
    ''' </summary>
    Private RootNode As TreeNode

    Friend Sub SetContentsTree()
        '
        '1st node ----------------
        FillRootNode(tvContents, 0, "Help", "Pattern Editor Help   ")
        ' Contents roots use image index 0, their children 1 and grandchildren 4, all as indexes
        ' into the tree's image list. Nodes are appended without clearing the tree, so a second
        ' call of this method adds a second full copy.
        FillChildNode1(1, "Introduction")
        FillChildNode1(1, "Navigation")
        FillChildNode1(1, "Essential Concepts")
        FillChildNode1(1, "Program Folders")
        FillChildNode1(1, "Managing Objects")
        FillChildNode1(1, "Creating Objects")
        FillChildNode1(1, "Editing Objects")
        FillChildNode1(1, "Measuring Objects")
        FillChildNode1(1, "Transforming Objects")
        FillChildNode1(1, "Designing Styles")
        FillChildNode1(1, "Printing Patterns")
        ' These five grandchildren attach to Nodx, which at this point is "Printing Patterns", the
        ' child added just before them.
        FillChildNode2(4, "", "Reprint Patterns")
        FillChildNode2(4, "", "Custom Paper Sizes")
        FillChildNode2(4, "", "Installing a PDF Driver")
        FillChildNode2(4, "", "Printing to PDF")
        FillChildNode2(4, "", "Projecting Your Patterns")
        ' Each root is expanded as soon as it is filled, so all of its children and grandchildren
        ' are open when the tree first appears.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '2nd node-------------------
        FillRootNode(tvContents, 0, "Tutorials", "Tutorials  ")
        FillChildNode1(1, "Click and Snap")
        FillChildNode1(1, "Direct Distance")
        FillChildNode1(1, "Selecting")
        FillChildNode1(1, "Measuring")
        FillChildNode1(1, "Zooms")
        FillChildNode1(1, "Grouping")
        FillChildNode1(1, "Align")
        FillChildNode1(1, "Copy")
        FillChildNode1(1, "Rotate")
        FillChildNode1(1, "Scale")
        FillChildNode1(1, "Intersect")
        FillChildNode1(1, "Locate Points")
        FillChildNode1(1, "Mirror")
        FillChildNode1(1, "Move Points")
        FillChildNode1(1, "Offset")
        FillChildNode1(1, "Scissors")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '3rd node-------------------------------------
        FillRootNode(tvContents, 0, "Projects", "Projects  ")
        FillChildNode1(1, "Designing a Style")
        '
        FillChildNode2(4, "", "Lesson 1")
        FillChildNode2(4, "", "Lesson 2")
        FillChildNode2(4, "", "Lesson 3")
        FillChildNode2(4, "", "Lesson 4")
        FillChildNode2(4, "", "Lesson 5")
        FillChildNode2(4, "", "Lesson 6")
        FillChildNode2(4, "", "Lesson 7")
        FillChildNode2(4, "", "Lesson 8")
        FillChildNode2(4, "", "Lesson 9")
        FillChildNode2(4, "", "Lesson 10")
        FillChildNode1(1, "Tracing Patterns")
        ' "Adjusting for Knits" is added as a fourth Projects child only when the global program
        ' code equals "PMB8"; otherwise Projects ends at "Tracing Patterns".
        If udtGlobal.Program = "PMB8" Then
            FillChildNode1(1, "Adjusting for Knits")
        End If
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        'DefaultSelectedNode
        tvContents.SelectedNode = tvContents.Nodes(0)

    End Sub
    '
    Friend Sub SetIndexTree()
        '
        FillRootNode(tvIndex, 0, "", "A")
        ' Index roots are single letters with an empty-string Tag and image 0; each topic becomes
        ' a child of the letter root added just before it. As with the contents tree, nothing is
        ' cleared first, so repeated calls duplicate the letters.
        FillChildNode1(1, "Align (AL)")
        FillChildNode1(1, "Arc (AR)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "C")
        FillChildNode1(1, "Calculate and Scale (CT)")
        FillChildNode1(1, "Calculator (CA)")
        FillChildNode1(1, "Change Object Settings (CH)")
        FillChildNode1(1, "Clicking")
        FillChildNode1(1, "Circle (CI)")
        FillChildNode1(1, "Command Line")
        FillChildNode1(1, "Construction Pts (CP)")
        FillChildNode1(1, "Copy Objects (CO)")
        FillChildNode1(1, "Copy Radial (RC)")
        FillChildNode1(1, "Curve (CV)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "D")
        FillChildNode1(1, "Dart Transfer (DT)")
        FillChildNode1(1, "Delete Invalid Objects (DI)")
        FillChildNode1(1, "Direct Distance Entry")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "E")
        FillChildNode1(1, "Edit User Styles")
        FillChildNode1(1, "Erase Objects (ER)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "F")
        FillChildNode1(1, "Flip Horizontal (FH)")
        FillChildNode1(1, "Flip Vertical (FV)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "G")
        FillChildNode1(1, "Grid (GR)")
        FillChildNode1(1, "Group (Ctrl G)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "I")
        FillChildNode1(1, "Intersect (IN)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "K")
        FillChildNode1(1, "Keys")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "L")
        FillChildNode1(1, "Line (LI)")
        FillChildNode1(1, "Locate Mid Point (LM)")
        FillChildNode1(1, "Locate Points (LP)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "M")
        FillChildNode1(1, "Measure")
        FillChildNode1(1, "Measure Angle (MA)")
        FillChildNode1(1, "Measure Distance (MS)")
        FillChildNode1(1, "Mirror (MI)")
        FillChildNode1(1, "Move Dart Point (MD)")
        FillChildNode1(1, "Move Objects")
        FillChildNode1(1, "Move Point (MP)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "O")
        FillChildNode1(1, "Object Settings (OP)")
        FillChildNode1(1, "Offset (OF)")
        FillChildNode1(1, "Open Files (Ctrl O)")
        FillChildNode1(1, "Ortho Mode")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "P")
        FillChildNode1(1, "Pan (ALT)")
        FillChildNode1(1, "Pan Once (PA)")
        FillChildNode1(1, "Place Symbol (PS)")
        FillChildNode1(1, "Point (PO)")
        FillChildNode1(1, "Point Types")
        FillChildNode1(1, "PDF Patterns")
        '
        FillChildNode1(1, "Print Screen")
        ' These print-related grandchildren nest under "Print Screen", the child added just before
        ' them; "PDF Patterns", added earlier, gets none.
        FillChildNode2(4, "", "All to Black")
        FillChildNode2(4, "", "Assembling the Patterns")
        FillChildNode2(4, "", "Default Print Settings")
        FillChildNode2(4, "", "Flip Patterns")
        FillChildNode2(4, "", "Line Width")
        FillChildNode2(4, "", "Middle Mouse Button")
        FillChildNode2(4, "", "Page Numbering")
        FillChildNode2(4, "", "Pop Up Menu")
        FillChildNode2(4, "", "Print Button")
        FillChildNode2(4, "", "Printer Setup")
        FillChildNode2(4, "", "Registration Marks")
        FillChildNode2(4, "", "Rotate Patterns")
        FillChildNode2(4, "", "Save Paper")
        FillChildNode2(4, "", "Scale Patterns")
        FillChildNode2(4, "", "Select Patterns")
        FillChildNode2(4, "", "Select Pages")
        FillChildNode2(4, "", "Update Preview")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "R")
        FillChildNode1(1, "Rectangle (RE)")
        FillChildNode1(1, "Reprint Patterns (RP)")
        FillChildNode1(1, "Rotate (RO)")
        FillChildNode1(1, "Rotate by Angle (RA)")
        FillChildNode1(1, "Rotate by Units (RU)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "S")
        FillChildNode1(1, "Save File As (FA)")
        FillChildNode1(1, "Save File (Ctrl S)")
        FillChildNode1(1, "Scale (SZ)")
        FillChildNode1(1, "Scissors (BR)")
        FillChildNode1(1, "Segment (SG)")
        FillChildNode1(1, "Selecting Objects")
        FillChildNode1(1, "Select Objects by Type (BF)")
        FillChildNode1(1, "Settings")
        FillChildNode1(1, "Slash/Pivot (SV)")
        FillChildNode1(1, "Slash/Spread (SS)")
        FillChildNode1(1, "Snapping")
        FillChildNode1(1, "Specification (SK)")
        FillChildNode1(1, "Square Line (SQ)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "T")
        FillChildNode1(1, "Tape Measure (TM)")
        FillChildNode1(1, "Trace Mode (TR)")
        FillChildNode1(1, "Trap Angle")
        FillChildNode1(1, "Touch Screen Mode")
        FillChildNode1(1, "Text (TE)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "U")
        FillChildNode1(1, "Ungroup (Ctrl U)")
        FillChildNode1(1, "Undo (Ctrl Z)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        FillRootNode(tvIndex, 0, "", "Z")
        FillChildNode1(1, "Zooms")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '
        'DefaultSelectedNode
        tvIndex.SelectedNode = tvIndex.Nodes(0)
        '
    End Sub
    '
    Friend Sub SetVideosTree()
        '
        FillRootNode(tvVideos, 10, "", "General  ")
        ' FillRootNode stored an empty string in Tag; it is replaced here with the integer 0, so
        ' the General root carries the same video index as its "Intro to PE" child.
        RootNode.Tag = 0 'Intro to PE
        FillChildNode1(1, "Intro to PE")
        ' Each child's Tag is set immediately after FillChildNode1 because Nodx then points at the
        ' node just added. The integer is the index GetVideoName maps: Tag 5 on "Zooms" gives
        ' "PE\Zooms.mp4".
        Nodx.Tag = 0 'Intro to PE
        FillChildNode1(1, "Point Types")
        Nodx.Tag = 1
        FillChildNode1(1, "Clicking/Snapping")
        Nodx.Tag = 2
        FillChildNode1(1, "Selecting Objects")
        Nodx.Tag = 3
        FillChildNode1(1, "Moving Objects")
        Nodx.Tag = 4
        FillChildNode1(1, "Zooms")
        Nodx.Tag = 5
        FillChildNode1(1, "Group Objects")
        Nodx.Tag = 6  'Grouping
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '-----------------------------------------
        FillRootNode(tvVideos, 10, "", "Create  ")
        ' Roots other than General get Tag 32, which no Case in GetVideoName matches, so it maps
        ' to an empty string.
        RootNode.Tag = 32
        FillChildNode1(1, "Draw Lines")
        Nodx.Tag = 7 'Lines
        FillChildNode1(1, "Draw Arcs")
        Nodx.Tag = 8 'Arcs
        FillChildNode1(1, "Draw Circles")
        Nodx.Tag = 9 'Circles
        FillChildNode1(1, "Draw Rectangles")
        Nodx.Tag = 10 'Rectangles
        FillChildNode1(1, "Draw Text")
        Nodx.Tag = 11 'Text
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '--------------------------------------
        FillRootNode(tvVideos, 10, "", "Design  ")
        RootNode.Tag = 32
        FillChildNode1(1, "Dart Transfer")
        Nodx.Tag = 12 'Dart Transfer
        FillChildNode1(1, "Slash/Spread")
        Nodx.Tag = 13 'Slash/Spread
        FillChildNode1(1, "Slash/Pivot")
        Nodx.Tag = 14 'Slash/Pivot
        FillChildNode1(1, "True Dart")
        Nodx.Tag = 15 'True Dart
        FillChildNode1(1, "Move Dart Point")
        Nodx.Tag = 16 'Move Dart Point
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '----------------
        FillRootNode(tvVideos, 10, "", "Tools  ")
        RootNode.Tag = 32
        FillChildNode1(1, "Align Objects")
        Nodx.Tag = 17 'Align
        FillChildNode1(1, "Copy Objects")
        Nodx.Tag = 18 'Copy
        FillChildNode1(1, "Intersect")
        Nodx.Tag = 19 'Intersect
        FillChildNode1(1, "Locate Points")
        Nodx.Tag = 20 'Locate Points
        FillChildNode1(1, "Mirror")
        Nodx.Tag = 21 'Mirror
        FillChildNode1(1, "Move Points")
        Nodx.Tag = 22 'Move Points
        FillChildNode1(1, "Offset")
        Nodx.Tag = 23 'Offset
        FillChildNode1(1, "Rotate by Angle")
        Nodx.Tag = 24 'Rotate by Angle
        FillChildNode1(1, "Rotate by Units")
        Nodx.Tag = 25 'Rotate by Units
        FillChildNode1(1, "Scale")
        Nodx.Tag = 26 'Scale
        FillChildNode1(1, "Scissors")
        Nodx.Tag = 27 'Scissors
        FillChildNode1(1, "Segment")
        Nodx.Tag = 28 'Segment
        FillChildNode1(1, "Square Line")
        ' Tags do not follow node order here: Square Line uses 30 and Calculate and Scale 31,
        ' while 29 goes to Measuring Tools under the Measure root; GetVideoName's cases use the
        ' same numbering.
        Nodx.Tag = 30 'Square Line
        FillChildNode1(1, "Calculate and Scale")
        Nodx.Tag = 31 'Calc and Scale
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '
        '----------------
        FillRootNode(tvVideos, 10, "", "Measure  ")
        RootNode.Tag = 32
        FillChildNode1(1, "Measuring Tools")
        Nodx.Tag = 29 'Measuring Tools
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '

        '
        'DefaultSelectedNode
        tvVideos.SelectedNode = tvVideos.Nodes(0)
        '

    End Sub
    '
    Friend Function GetVideoName(ByVal iMovieIndex As Integer) As String
        ' Maps a video index, matching the Tags set in SetVideosTree (0 through 31), to a relative
        ' path under a PE folder. CInt on an Integer leaves the value unchanged.
        Select Case CInt(iMovieIndex)
            Case 0 : Return "PE\PEIntro.mp4"
            Case 1 : Return "PE\Points.mp4"
            Case 2 : Return "PE\ClickSnap.mp4"
            Case 3 : Return "PE\Select.mp4"
            Case 4 : Return "PE\MovingObjects.mp4"
            Case 5 : Return "PE\Zooms.mp4"
            Case 6 : Return "PE\GroupObjects.mp4"
            '
            Case 7 : Return "PE\Lines.mp4"
            Case 8 : Return "PE\Arcs.mp4"
            Case 9 : Return "PE\Circles.mp4"
            Case 10 : Return "PE\Rectangles.mp4"
            Case 11 : Return "PE\Text.mp4"
            '
            Case 12 : Return "PE\DartTransfer.mp4"
            Case 13 : Return "PE\SlashSpread.mp4"
            Case 14 : Return "PE\SlashPivot.mp4"
            Case 15 : Return "PE\TrueDart.mp4"
            Case 16 : Return "PE\MoveDartPoint.mp4"
            '
            Case 17 : Return "PE\Align.mp4"
            Case 18 : Return "PE\Copy.mp4"
            Case 19 : Return "PE\Intersect.mp4"
            Case 20 : Return "PE\LocatePoints.mp4"
            Case 21 : Return "PE\Mirror.mp4"
            Case 22 : Return "PE\MovePoints.mp4"
            Case 23 : Return "PE\Offset.mp4"
            Case 24 : Return "PE\RotateAngle.mp4"
            Case 25 : Return "PE\RotateUnits.mp4"
            Case 26 : Return "PE\Scale.mp4"
            Case 27 : Return "PE\Scissors.mp4"
            Case 28 : Return "PE\Segment.mp4"
            '
            Case 29 : Return "PE\Measure.mp4"
            Case 30 : Return "PE\SquareLine.mp4"
            Case 31 : Return "PE\CalcScale.mp4"
            ' Covers 32, the Tag of the non-General roots, and any negative or larger index,
            ' returning an empty string.
            Case Else : Return ""
        End Select
    End Function
    '
    Private Sub FillRootNode(ByVal tv As TreeView, _
                             ByVal imgIndex As Integer, _
                             ByVal sTag As String, _
                             ByVal sText As String)
        '
        RootNode = tv.Nodes.Add(sText)
        ' Each root gets its own new bold Font built from the tree's font at the time of the call,
        ' so roots keep that font if tv.Font changes later.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        ' The same index is used for normal and selected images, so the icon does not change when
        ' the node is selected.
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        ' This string Tag may be overwritten by the caller right after the call, as SetVideosTree
        ' does with integers.
        RootNode.Tag = sTag

    End Sub
    '
    Private Sub FillChildNode1(ByVal imgIndex As Integer, _
                               ByVal sText As String)
        '
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex

    End Sub
    '
    Private Sub FillChildNode2(ByVal imgIndex As Integer, _
                              ByVal sTag As String, _
                              ByVal sText As String)
        '
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        ' Every call shown passes an empty string for sTag.
        Nodx1.Tag = sTag
        '

    End Sub

End Module
