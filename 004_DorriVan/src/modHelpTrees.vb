' Builds the node hierarchies of seven tree views (contents, index, style settings, articles, fit,
' glossary and videos) from fixed lists of topic labels. Each public builder calls FillRootNode to
' add a top-level node and make it current in RootNode. FillChildNode1 then hangs entries under
' that root and remembers the newest one in Nodx, and FillChildNode2 hangs a third level under
' Nodx. Because all three helpers share these module fields, a child always lands under whichever
' node was added most recently, so the order of calls defines the tree shape. Some entries appear
' only for certain values of udtGlobal.ProgramFlag or gsHelpFlag, and every builder finishes by
' selecting the first root.
Option Explicit On

Imports Devexpress

Module modHelpTrees

    ' ***********************************************************************************************
    ' Module:       modHelpTrees
    ' Purpose:      This module contains the routines for filling the treeviews
    '               and collections for the Lookup/Help forms.
    ' ***********************************************************************************************

    Private Nodx As TreeNode
    ''' <summary>
    ''' Most recent third-level node made by FillChildNode2. It is only written here and is replaced
    ''' on each call.
    ''' </summary>
    Private Nodx1 As TreeNode
    ''' <summary>
    ''' Current top-level node. FillRootNode replaces it, and FillChildNode1 adds under it. Until a
    ''' builder has called FillRootNode it is Nothing, and FillChildNode1 would then raise a
    ''' NullReferenceException, so every builder starts with a root.
    ''' </summary>
    Private RootNode As TreeNode
    ''' <summary>
    ''' Fills tvContents with topic groups, each a bold root that holds its pages. Nothing here
    ''' clears tvContents.Nodes, so calling this a second time appends a second copy of every group.
    ''' </summary>
    Friend Sub SetContentsTree()

        ' The Tag gets the short key "Help" while the visible text is a longer label padded with
        ' trailing spaces, so Tag and Text differ for contents roots. Contents roots use image 0
        ' and their children image 1.
        FillRootNode(tvContents, 0, "Help", "PatternMaster Help   ")

        FillChildNode1(1, "Activation")
        FillChildNode1(1, "Getting Started")

        ' ExpandAll opens this group and everything under it, and EnsureVisible scrolls the tree
        ' so the root is in view. It must run before the next FillRootNode, because after that
        ' RootNode refers to the new group.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' Each new root is appended after the previous one, so the groups appear top to bottom in
        ' call order.
        FillRootNode(tvContents, 0, "Navigation", "Navigation  ")
        FillChildNode1(1, "Home Screen")
        FillChildNode1(1, "System Settings")
        FillChildNode1(1, "Back Up Files")
        FillChildNode1(1, "Program Alerts")
        FillChildNode1(1, "Program Reminders")
        FillChildNode1(1, "Program Updates")
        FillChildNode1(1, "Deactivation")
        FillChildNode1(1, "Clients")
        FillChildNode1(1, "Editor")
        FillChildNode1(1, "Upgrade Wizard")
        FillChildNode1(1, "Program Help")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvContents, 0, "Measurements", "Measurement Charts   ")

        FillChildNode1(1, "Chart Functions")
        FillChildNode1(1, "Chart Summary")
        FillChildNode1(1, "Optional Bra Measures")
        FillChildNode1(1, "Optional Data")
        FillChildNode1(1, "Chart Notes")
        FillChildNode1(1, "Chart Photos")
        FillChildNode1(1, "Measuring Videos")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvContents, 0, "Style Editor", "Style Editor  ")

        FillChildNode1(1, "Classic Interface")
        FillChildNode1(1, "Designer Interface")
        FillChildNode1(1, "Design Style")
        FillChildNode1(1, "Style Sketches")
        FillChildNode1(1, "Default Settings")
        FillChildNode1(1, "Fit Garment Overlay")
        FillChildNode1(1, "Show Full Screen")
        FillChildNode1(1, "Send Summary")
        FillChildNode1(1, "Style Summary")
        FillChildNode1(1, "Designing for Knits")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Save Style and Style Catalog are roots with no children. No expand call follows, because
        ' a childless node has nothing to open.
        FillRootNode(tvContents, 0, "Save Style", "Save Style  ")
        FillRootNode(tvContents, 0, "Style Catalog", "Style Catalog  ")

        ' Print Style gets ordinary children first. The last child, "Print Screen  ", then becomes
        ' the parent of a third level, because Nodx still refers to it when FillChildNode2 runs.
        FillRootNode(tvContents, 0, "Print Style", "Print Style  ")
        FillChildNode1(1, "Printing Patterns")
        FillChildNode1(1, "Reprint Patterns")
        FillChildNode1(1, "Print Summary")
        FillChildNode1(1, "Print Guide Sheet")
        FillChildNode1(1, "Print Yardage Summary")
        FillChildNode1(1, "Print Screen  ")
        ' Only this child is made bold. It marks the one second-level entry that carries its own
        ' sub-entries, and it relies on Nodx still holding "Print Screen  ".
        Nodx.NodeFont = New Font(tvContents.Font, FontStyle.Bold)
        ' Each FillChildNode2 call adds under Nodx, here "Print Screen  ", with image 4 and an
        ' empty-string Tag. The sixteen entries keep their call order.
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
        FillChildNode2(4, "", "Scale Patterns")
        FillChildNode2(4, "", "Select Patterns")
        FillChildNode2(4, "", "Select Pages")
        FillChildNode2(4, "", "Update Preview")

        ' The Print Screen branch is expanded on its own before its root, so the third level is
        ' already open when the tree is shown.
        Nodx.ExpandAll()
        Nodx.EnsureVisible()
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Pattern Editor and Yardage Calculator are childless roots. Only the Sewing Help root
        ' that follows gets children, and that is the RootNode the expand call at the end of this
        ' block acts on.
        FillRootNode(tvContents, 0, "Pattern Editor", "Pattern Editor  ")
        FillRootNode(tvContents, 0, "Yardage Calculator", "Yardage Calculator   ")
        FillRootNode(tvContents, 0, "Sewing Help", "Sewing  ")
        FillChildNode1(1, "Guide Sheets")
        FillChildNode1(1, "Sewing Help")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selecting the first root gives the tree an initial selection. In Windows Forms, setting
        ' SelectedNode raises the tree's selection events, so any handler attached to them runs
        ' here. The index is always valid because at least one root was added above.
        tvContents.SelectedNode = tvContents.Nodes(0)
    End Sub


    ''' <summary>
    ''' Fills tvIndex with one root per initial letter, each holding the topics that start with it.
    ''' Letters with no topics (J, L, Q, X) have no root. Roots use image 2 and topics image 3.
    ''' </summary>
    Friend Sub SetIndexTree()
        ' For A through D the root's Tag stays the empty string passed here, because no later line
        ' replaces it.
        FillRootNode(tvIndex, 2, "", "A")
        FillChildNode1(3, "Active Chart")
        FillChildNode1(3, "Active Style")
        FillChildNode1(3, "Alerts")
        FillChildNode1(3, "Articles")
        FillChildNode1(3, "Assembling Patterns")
        ' Expands and scrolls the "A" group before the next letter's root replaces RootNode.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "B")
        FillChildNode1(3, "Back Up Files")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "C")
        FillChildNode1(3, "Calculating Yardage")
        FillChildNode1(3, "Calibration Square")
        FillChildNode1(3, "Chart Photos")
        FillChildNode1(3, "Chart Summary")
        FillChildNode1(3, "Classic Interface")
        FillChildNode1(3, "Classic Interface Toolbar")
        FillChildNode1(3, "Client Information")
        FillChildNode1(3, "Collars Tab")
        FillChildNode1(3, "Compare Patterns")
        FillChildNode1(3, "Components")
        FillChildNode1(3, "Custom Paper Sizes")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "D")
        FillChildNode1(3, "Darts Tab")
        FillChildNode1(3, "Decimal Chart")
        FillChildNode1(3, "Deactivating Program")
        FillChildNode1(3, "Default Program Settings")
        FillChildNode1(3, "Default Style Settings")
        FillChildNode1(3, "Defaults Tab")
        FillChildNode1(3, "Delete Chart")
        FillChildNode1(3, "Delete Patterns")
        FillChildNode1(3, "Delete Style")
        FillChildNode1(3, "Fit and Design Settings")
        FillChildNode1(3, "Designer Interface")
        FillChildNode1(3, "Designer Interface Toolbar")
        FillChildNode1(3, "Designing Styles")
        FillChildNode1(3, "Details Tab")
        FillChildNode1(3, "Dimensions Tab")
        FillChildNode1(3, "Display Units")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "E")
        ' From E onward each letter block sets the root's Tag to the letter itself, replacing the
        ' empty string FillRootNode stored. The bold font and image index 2 set here are the same
        ' values FillRootNode already applied, so the Tag is the only value that changes.
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "E"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Ease Chart")
        FillChildNode1(3, "Edit Patterns")
        FillChildNode1(3, "Edit Style Record")
        FillChildNode1(3, "Edit Layout Details")
        FillChildNode1(3, "Enter Measurements")
        FillChildNode1(3, "Error Messages")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "F")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "F"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Files and File Types")
        FillChildNode1(3, "Fit Garments")
        FillChildNode1(3, "Fit Help")
        FillChildNode1(3, "Fit Garment Overlay")
        FillChildNode1(3, "Fit Garment Overlay Settings")
        FillChildNode1(3, "Fit and Design Settings")
        FillChildNode1(3, "Folders")
        FillChildNode1(3, "Full Screen")
        ' The Full Screen sub-topics are added only when gsHelpFlag equals the exact string
        ' "frmFullScreen". With any other value, "Full Screen" stays a leaf.
        If gsHelpFlag = "frmFullScreen" Then
            ' These third-level nodes hang under "Full Screen", the last FillChildNode1 node, and
            ' use image 3 like the second-level topics. Each gets an empty-string Tag.
            FillChildNode2(3, "", "Align (AL)")
            FillChildNode2(3, "", "Arc (AR)")
            FillChildNode2(3, "", "Change Prop (CH)")
            FillChildNode2(3, "", "Clicking")
            FillChildNode2(3, "", "Construction Pts (CP)")
            FillChildNode2(3, "", "Direct Distance Entry")
            FillChildNode2(3, "", "Flip Vertical (FV)")
            FillChildNode2(3, "", "Flip Horizontal (FH)")
            FillChildNode2(3, "", "Group (GP)")
            FillChildNode2(3, "", "Ungroup (GX)")
            FillChildNode2(3, "", "Intersect (IN)")
            FillChildNode2(3, "", "Keys")
            FillChildNode2(3, "", "Line (LI)")
            FillChildNode2(3, "", "Measure Distance (MS)")
            FillChildNode2(3, "", "Measure Angle (MA)")
            FillChildNode2(3, "", "Move Point (MP)")
            FillChildNode2(3, "", "Open Files (FO)")
            FillChildNode2(3, "", "Pan")
            FillChildNode2(3, "", "Selecting Objects")
            FillChildNode2(3, "", "Snapping")
            FillChildNode2(3, "", "Trap Angle")
            FillChildNode2(3, "", "Zoom All (ZA)")
        End If
        ' ExpandAll also opens the Full Screen sub-list whenever it was built.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "G")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "G"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Garment Dimensions")
        FillChildNode1(3, "Get Fit")
        FillChildNode1(3, "Guide Sheets")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "H")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "H"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Home Screen")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "I")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "I"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Interface Mode")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "K")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "K"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Knit Fabrics")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "M")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "M"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Measure Patterns")
        FillChildNode1(3, "Measurement Charts")
        FillChildNode1(3, "Measurement/Fit Help")
        FillChildNode1(3, "Measurement Notes")
        FillChildNode1(3, "Measuring Videos")
        FillChildNode1(3, "Moving to New Computer")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "N")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "N"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Notes")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "O")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "O"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Open/Edit Patterns")
        FillChildNode1(3, "Open/Edit Style")
        FillChildNode1(3, "Open Program Folder")
        FillChildNode1(3, "Optional Data")
        FillChildNode1(3, "Optional Measurements")
        FillChildNode1(3, "Overlay Tab")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' The P group mixes levels. "Print Screen" receives its own children, and later
        ' FillChildNode1 calls go back to adding under the P root.
        FillRootNode(tvIndex, 2, "", "P")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "P"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Patterns Tab")
        FillChildNode1(3, "Pattern Editor")
        FillChildNode1(3, "PDF Files")
        FillChildNode1(3, "Photos")
        FillChildNode1(3, "Pockets Tab")
        FillChildNode1(3, "Print Guide Sheet")
        FillChildNode1(3, "Printing to PDF")
        FillChildNode1(3, "Print Style")
        FillChildNode1(3, "Product Key")
        ' "Print Screen" is added last before the third-level block, so Nodx refers to it while
        ' the seventeen FillChildNode2 calls run.
        FillChildNode1(3, "Print Screen")
        ' Print Screen sub-topics in the index use image 6, while the matching block in the
        ' contents tree uses image 4. This list also includes "Save Paper", which the contents
        ' tree does not.
        FillChildNode2(6, "", "All to Black")
        FillChildNode2(6, "", "Assembling the Patterns")
        FillChildNode2(6, "", "Default Print Settings")
        FillChildNode2(6, "", "Flip Patterns")
        FillChildNode2(6, "", "Line Width")
        FillChildNode2(6, "", "Middle Mouse Button")
        FillChildNode2(6, "", "Page Numbering")
        FillChildNode2(6, "", "Pop Up Menu")
        FillChildNode2(6, "", "Print Button")
        FillChildNode2(6, "", "Printer Setup")
        FillChildNode2(6, "", "Registration Marks")
        FillChildNode2(6, "", "Rotate Patterns")
        FillChildNode2(6, "", "Save Paper")
        FillChildNode2(6, "", "Scale Patterns")
        FillChildNode2(6, "", "Select Patterns")
        FillChildNode2(6, "", "Select Pages")
        FillChildNode2(6, "", "Update Preview")
        ' FillChildNode1 adds under RootNode again, so the list of P topics continues after the
        ' Print Screen branch. Nodx now points to "Print Summary", and further FillChildNode2
        ' calls would land under it.
        FillChildNode1(3, "Print Summary")
        FillChildNode1(3, "Product Deactivation")
        FillChildNode1(3, "Program Alerts")
        FillChildNode1(3, "Program Guide")
        FillChildNode1(3, "Program Settings")
        FillChildNode1(3, "Program Updates")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "R")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "R"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Registration Marks")
        FillChildNode1(3, "Release Notes")
        FillChildNode1(3, "Reminders")
        FillChildNode1(3, "Reprint Patterns")
        FillChildNode1(3, "Reset Defaults")
        FillChildNode1(3, "Restore Files")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "S")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "S"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Save Measurements")
        FillChildNode1(3, "Save Patterns")
        FillChildNode1(3, "Save Style")
        FillChildNode1(3, "Save Summary")
        FillChildNode1(3, "Send Chart")
        FillChildNode1(3, "Send Summary")
        FillChildNode1(3, "Settings")
        FillChildNode1(3, "Settings Help")
        FillChildNode1(3, "Sewing Help")
        FillChildNode1(3, "Show Full Screen")
        FillChildNode1(3, "Sketches")
        FillChildNode1(3, "Skins")
        FillChildNode1(3, "Sleeves Tab")
        FillChildNode1(3, "Stretch Gauge")
        FillChildNode1(3, "Style Catalog")
        FillChildNode1(3, "Style Components")
        FillChildNode1(3, "Style Editor")
        FillChildNode1(3, "Style Settings")
        FillChildNode1(3, "Style Tab")
        FillChildNode1(3, "Style Sketches")
        FillChildNode1(3, "Style Summary")
        FillChildNode1(3, "Summary Editor")
        FillChildNode1(3, "Support Ticket")
        FillChildNode1(3, "System Settings")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "T")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "T"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Tabs")
        FillChildNode1(3, "Technical Support")
        FillChildNode1(3, "Text Settings")
        FillChildNode1(3, "Touch Screen Mode")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "U")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "U"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Units")
        FillChildNode1(3, "Updates")
        FillChildNode1(3, "Upgrade Wizard")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "V")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "V"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Videos")
        FillChildNode1(3, "View Menu")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "W")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "W"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Wild Styles")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "Y")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "Y"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Yardage Calculator")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "Z")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "Z"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(3, "Zooms")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the "A" root as the starting item in the index tree.
        tvIndex.SelectedNode = tvIndex.Nodes(0)

    End Sub

    ''' <summary>
    ''' Fills tvSettings with one root per letter, each listing the style setting names that start
    ''' with it. Several entries depend on udtGlobal.ProgramFlag, so the tree's content changes with
    ''' that value. Children use image 5.
    ''' </summary>
    Friend Sub SetStyleSettingsTree()

        ' The "A" root keeps image 2 from FillRootNode and has its Tag set to "A".
        FillRootNode(tvSettings, 2, "", "A")
        RootNode.NodeFont = New Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "A"
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        FillChildNode1(5, "Armhole Depth")
        FillChildNode1(5, "Armhole Shape")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' From B onward each root is switched to image 4 after FillRootNode gave it 2, so only the
        ' "A" root shows image 2. The bold font from FillRootNode stays in place.
        FillRootNode(tvSettings, 2, "", "B")
        RootNode.Tag = "B"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Back Vent Height")
        FillChildNode1(5, "Belt Width")
        ' "Blousing" is listed only when ProgramFlag is 1, 2 or 5. For any other value the B group
        ' goes straight on to the next entries.
        Select Case udtGlobal.ProgramFlag
            Case 1, 2, 5
                FillChildNode1(5, "Blousing")
        End Select
        ' The nine bra entries appear only when ProgramFlag is exactly 4. For 4 the B group has
        ' all eleven possible entries except Blousing and Bust Cup Adjustment.
        If udtGlobal.ProgramFlag = 4 Then
            FillChildNode1(5, "Bra Center Back Height")
            FillChildNode1(5, "Bra Center Piece Height")
            FillChildNode1(5, "Bra Center Piece Width")
            FillChildNode1(5, "Bra Cup Shape")
            FillChildNode1(5, "Bra Lower Band Width")
            FillChildNode1(5, "Bra Strap Offset")
            FillChildNode1(5, "Bra Stretch Type")
            FillChildNode1(5, "Bra Underarm Height")
            FillChildNode1(5, "Bra Upper Cup Height")
        End If
        ' "Bust Cup Adjustment" appears only for ProgramFlag 1 or 5. In that case the B group ends
        ' with Blousing, Bust Cup Adjustment and Button Size after the two fixed entries.
        Select Case udtGlobal.ProgramFlag
            Case 1, 5
                FillChildNode1(5, "Bust Cup Adjustment")
        End Select
        FillChildNode1(5, "Button Size")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "C")
        RootNode.Tag = "C"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Cap Ease")
        FillChildNode1(5, "Cap Height")
        FillChildNode1(5, "Center Back Extension")
        FillChildNode1(5, "Center Front Extension")
        FillChildNode1(5, "Center Waist Depth")
        FillChildNode1(5, "Cb/Waist Drop")
        FillChildNode1(5, "Cf/Waist Drop")
        FillChildNode1(5, "Chest Ease")
        FillChildNode1(5, "Collar Points")
        FillChildNode1(5, "Collar Spread")
        FillChildNode1(5, "Collar Width")
        FillChildNode1(5, "Crotch Cut")
        FillChildNode1(5, "Crotch Ease")
        FillChildNode1(5, "Crotch Extension")
        FillChildNode1(5, "Crotch Shape")
        FillChildNode1(5, "Crotch Width")
        FillChildNode1(5, "Cuff Length")
        FillChildNode1(5, "Cuff Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "D")
        RootNode.Tag = "D"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Dart Length")
        ' "Dart Override" is shown for ProgramFlag 1, 4 or 5. The separate Select below adds the
        ' two dart point entries only for 1 or 5, so value 4 gets the override without them.
        Select Case udtGlobal.ProgramFlag
            Case 1, 4, 5
                FillChildNode1(5, "Dart Override")
        End Select
        Select Case udtGlobal.ProgramFlag
            Case 1, 5
                FillChildNode1(5, "Dart Point Horizontal")
                FillChildNode1(5, "Dart Point Vertical")
        End Select
        FillChildNode1(5, "Dart Position")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "E")
        RootNode.Tag = "E"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Ease")
        FillChildNode1(5, "Elbow Circum")
        FillChildNode1(5, "Elbow Depth")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "F")
        RootNode.Tag = "F"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Facing Width")
        FillChildNode1(5, "Fit Garment Overlay")
        FillChildNode1(5, "Flare")
        FillChildNode1(5, "Flare Depth")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "G")
        RootNode.Tag = "G"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Gathers")
        FillChildNode1(5, "Godet Height")
        FillChildNode1(5, "Godet Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "H")
        RootNode.Tag = "H"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Hem Allowance")
        FillChildNode1(5, "Hem Length")
        FillChildNode1(5, "Hemline Gathers")
        FillChildNode1(5, "Hem Move")
        FillChildNode1(5, "Hemline Width")
        FillChildNode1(5, "Hem Shape Depth")
        FillChildNode1(5, "Hip Depth")
        FillChildNode1(5, "Hip Ease")
        FillChildNode1(5, "Hip Shape")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "I")
        RootNode.Tag = "I"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Inseam Length")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "K")
        RootNode.Tag = "K"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Kick Pleat Height")
        FillChildNode1(5, "Knee Depth")
        FillChildNode1(5, "Knee Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "L")
        RootNode.Tag = "L"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Lapel Angle")
        FillChildNode1(5, "Lapel Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "N")
        RootNode.Tag = "N"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Neck Depth")
        FillChildNode1(5, "Neck Point")
        FillChildNode1(5, "Neck Shape")
        FillChildNode1(5, "Neck Split")
        FillChildNode1(5, "Neck Width")
        FillChildNode1(5, "Notch Angle")
        FillChildNode1(5, "Notch Collar Point")
        FillChildNode1(5, "Notch Depth")
        FillChildNode1(5, "Notch Width")
        FillChildNode1(5, "Number of Pleats")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "P")
        RootNode.Tag = "P"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Pant Cuff Width")
        FillChildNode1(5, "Pant Flare")
        FillChildNode1(5, "Pant Hem Circum")
        FillChildNode1(5, "Pant Hem Move")
        FillChildNode1(5, "Pant Inseam Length")
        FillChildNode1(5, "Pant Knee Depth")
        FillChildNode1(5, "Pant Knee Width")
        FillChildNode1(5, "Pant Panel Width")
        FillChildNode1(5, "Pant Waist Circum")
        FillChildNode1(5, "Peak Depth")
        FillChildNode1(5, "Pleat Depth")
        FillChildNode1(5, "Pleat Width")
        FillChildNode1(5, "Pocket Bag Depth")
        FillChildNode1(5, "Pocket Depth")
        FillChildNode1(5, "Pocket Height")
        FillChildNode1(5, "Pocket Opening")
        FillChildNode1(5, "Pocket Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "R")
        RootNode.Tag = "R"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Raise Waistline")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "S")
        RootNode.Tag = "S"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Seam Allowance")
        FillChildNode1(5, "Shoulder Dart Position")
        FillChildNode1(5, "Shoulder Height")
        FillChildNode1(5, "Shoulder Length")
        FillChildNode1(5, "Shoulder Point")
        FillChildNode1(5, "Side/Arm Point")
        FillChildNode1(5, "Side/Hip Point")
        FillChildNode1(5, "Side/Waist Drop")
        FillChildNode1(5, "Side/Waist Point")
        FillChildNode1(5, "Sideseam Movement")
        FillChildNode1(5, "Skirt Gathers")
        FillChildNode1(5, "Skirt Waist Circum")
        FillChildNode1(5, "Sleeve Cap Ease")
        FillChildNode1(5, "Sleeve Cap Gathers")
        FillChildNode1(5, "Sleeve Cap Height")
        FillChildNode1(5, "Sleeve Cuff Length")
        FillChildNode1(5, "Sleeve Cuff Width")
        FillChildNode1(5, "Sleeve Elbow Circum")
        FillChildNode1(5, "Sleeve Elbow Depth")
        FillChildNode1(5, "Sleeve Flare")
        FillChildNode1(5, "Sleeve Hem Circum")
        FillChildNode1(5, "Sleeve Hem Allowance")
        FillChildNode1(5, "Sleeve Length")
        FillChildNode1(5, "Sleeve Pleat Width")
        ' "Strap Width" appears only when ProgramFlag is 4, keeping it in alphabetical place
        ' between Sleeve Pleat Width and Stretch Type.
        If udtGlobal.ProgramFlag = 4 Then
            FillChildNode1(5, "Strap Width")
        End If
        FillChildNode1(5, "Stretch Type")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "T")
        RootNode.Tag = "T"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Torso Darts")
        ' "Tummy Adjustment" appears only for ProgramFlag 3. For other values the T group holds
        ' only Torso Darts.
        If udtGlobal.ProgramFlag = 3 Then
            FillChildNode1(5, "Tummy Adjustment")
        End If
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "U")
        RootNode.Tag = "U"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Upper Back Dart")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "W")
        RootNode.Tag = "W"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Waistline Width")
        FillChildNode1(5, "Waist Darts")
        FillChildNode1(5, "Waist Ease")
        FillChildNode1(5, "Wild Cut")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "Y")
        RootNode.Tag = "Y"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Yoke Depth")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "Z")
        RootNode.Tag = "Z"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Zipper Type")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the "A" root so the settings tree opens at the top.
        tvSettings.SelectedNode = tvSettings.Nodes(0)


    End Sub

    ''' <summary>
    ''' Fills tvArticles with five article groups. Roots use image 6 and articles image 7, and none
    ''' of the entries depend on program flags.
    ''' </summary>
    Friend Sub SetArticlesTree()

        ' As in the contents tree, the Tag gets the short key, for example "Welcome", and the
        ' visible text is a padded label.
        FillRootNode(tvArticles, 6, "Welcome", "Welcome  ")
        FillChildNode1(7, "Exploring PatternMaster")
        FillChildNode1(7, "Terms and Definitions")
        FillChildNode1(7, "Getting Help")
        FillChildNode1(7, "Style Catalog")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvArticles, 6, "Program", "Program  ")
        FillChildNode1(7, "Upgrading Your Program")
        FillChildNode1(7, "Email Support")
        FillChildNode1(7, "Common Error Messages")
        FillChildNode1(7, "Frequently Asked Questions")
        FillChildNode1(7, "Move Your Program")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvArticles, 6, "Tutorials", "Tutorials ")
        FillChildNode1(7, "Adaptive Clothing")
        FillChildNode1(7, "Adjusting for Knits")
        FillChildNode1(7, "Color Blocking")
        FillChildNode1(7, "Editing Digital Photos")
        FillChildNode1(7, "Tracing Digital Patterns")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvArticles, 6, "Printing", "Printing ")
        FillChildNode1(7, "Custom Paper Sizes")
        FillChildNode1(7, "Installing a PDF Driver")
        FillChildNode1(7, "Printing to PDF")
        FillChildNode1(7, "Projecting Your Patterns")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' The root's Tag is "Styles" while its visible text reads "Style Guides ", so anything
        ' that matches on Tag must use "Styles".
        FillRootNode(tvArticles, 6, "Styles", "Style Guides ")
        FillChildNode1(7, "Anatomy of the Collar")
        FillChildNode1(7, "Anatomy of the Dart")
        FillChildNode1(7, "Anatomy of the Pocket")
        FillChildNode1(7, "Anatomy of the Sleeve")
        FillChildNode1(7, "Anatomy of the Sloper")
        FillChildNode1(7, "Understanding Darts")
        FillChildNode1(7, "Understanding Ease")
        FillChildNode1(7, "Understanding Pants")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the Welcome root as the starting item.
        tvArticles.SelectedNode = tvArticles.Nodes(0)

    End Sub

    ''' <summary>
    ''' Fills tvFit with four groups of fit and measurement topics. The garment list depends on
    ''' udtGlobal.ProgramFlag.
    ''' </summary>
    Friend Sub SetGetFitTree()
        ' Roots here use image 6 and children image 5, the same child image as the settings tree.
        FillRootNode(tvFit, 6, "Get Fit", "Get Fit ")
        FillChildNode1(5, "Get Fit Support")
        FillChildNode1(5, "Fit Garment Photos")
        FillChildNode1(5, "Picture Your Fit")
        FillChildNode1(5, "Style Defaults")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvFit, 6, "Measurements", "Measurements  ")
        FillChildNode1(5, "Intro to Measurements")
        FillChildNode1(5, "Marking the Body")
        FillChildNode1(5, "Taking Measurements")
        FillChildNode1(5, "Optional Data")
        ' "Bra Cup Size" is added for ProgramFlag 1, 4 or 5, the same set used for the bra cup
        ' video in SetVideosTree.
        Select Case udtGlobal.ProgramFlag
            Case 1, 4, 5
                FillChildNode1(5, "Bra Cup Size")
        End Select
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvFit, 6, "Fit Garments", "Draft Fit Garments  ")
        ' Exactly one fitting garment comes first: Top for 2, 4 or 5, Shirt for 3, Dress for 1.
        ' For any other value no garment is added here and the group starts with Fitting Pants.
        Select Case udtGlobal.ProgramFlag
            Case 2, 4, 5
                FillChildNode1(5, "Fitting Top")
            Case 3
                FillChildNode1(5, "Fitting Shirt")
            Case 1
                FillChildNode1(5, "Fitting Dress")
        End Select
        FillChildNode1(5, "Fitting Pants")
        ' Fitting Leotard follows for both 3 and 4, and value 4 adds Fitting Bra as well. For
        ' example, ProgramFlag 4 yields Top, Pants, Leotard, Bra.
        Select Case udtGlobal.ProgramFlag
            Case 3
                FillChildNode1(5, "Fitting Leotard")
            Case 4
                FillChildNode1(5, "Fitting Leotard")
                FillChildNode1(5, "Fitting Bra")
        End Select

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvFit, 6, "Fit Guides", "Fit Guides ")
        FillChildNode1(5, "Abdomen")
        FillChildNode1(5, "Armscye, Sleeves, Biceps")
        ' "Bras" joins the fit guides only when ProgramFlag is 4, placed between the arm and
        ' buttocks guides.
        If udtGlobal.ProgramFlag = 4 Then
            FillChildNode1(5, "Bras")
        End If
        FillChildNode1(5, "Buttocks")
        FillChildNode1(5, "Bust and Bust Darts")
        FillChildNode1(5, "Chest and Shoulder Blades")
        FillChildNode1(5, "Crotch")
        FillChildNode1(5, "Hips and Thighs")
        FillChildNode1(5, "Neck")
        FillChildNode1(5, "Shoulders")
        FillChildNode1(5, "Tummy")
        FillChildNode1(5, "Upper Back")
        FillChildNode1(5, "Waist")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the Get Fit root as the starting item.
        tvFit.SelectedNode = tvFit.Nodes(0)

    End Sub

    ''' <summary>
    ''' Fills tvGlossary with one root per letter, each holding sewing terms. Roots use image 8,
    ''' terms use image 9, and every root Tag is the empty string.
    ''' </summary>
    Friend Sub SetGlossaryTree()

        ' Unlike the index tree, no glossary root has its Tag replaced afterwards, so all of them
        ' keep the empty string.
        FillRootNode(tvGlossary, 8, "", "A")
        FillChildNode1(9, "armscye")
        FillChildNode1(9, "armscye markings")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "B")
        FillChildNode1(9, "back stitch")
        FillChildNode1(9, "ball point needles")
        FillChildNode1(9, "bar tack")
        FillChildNode1(9, "basting stitches")
        FillChildNode1(9, "bias grainline")
        FillChildNode1(9, "bias binding")
        FillChildNode1(9, "blind hem")
        FillChildNode1(9, "boning")
        FillChildNode1(9, "blunting")
        FillChildNode1(9, "buttonholes")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "C")
        FillChildNode1(9, "casing")
        FillChildNode1(9, "catch stitch")
        FillChildNode1(9, "clean finish")
        FillChildNode1(9, "clipping seams")
        FillChildNode1(9, "cutting line")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "D")
        FillChildNode1(9, "darts")
        FillChildNode1(9, "dart tucks")
        FillChildNode1(9, "dart equivalents")
        FillChildNode1(9, "directional stitching")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "E")
        FillChildNode1(9, "ease")
        FillChildNode1(9, "ease stitching")
        FillChildNode1(9, "edge stitching")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "F")
        FillChildNode1(9, "facing")
        FillChildNode1(9, "foldline")
        FillChildNode1(9, "fusible")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "G")
        FillChildNode1(9, "gathering")
        FillChildNode1(9, "godet")
        FillChildNode1(9, "gored seam")
        FillChildNode1(9, "grading seams")
        FillChildNode1(9, "grain")
        FillChildNode1(9, "grainline")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "H")
        FillChildNode1(9, "hem")
        FillChildNode1(9, "hem - folded")
        FillChildNode1(9, "hem - clean finish")
        FillChildNode1(9, "hem - shirt tail")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "I")
        FillChildNode1(9, "inseam")
        FillChildNode1(9, "interfacing")
        FillChildNode1(9, "interlining")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "K")
        FillChildNode1(9, "kick pleat")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "L")
        FillChildNode1(9, "lining")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "M")
        FillChildNode1(9, "marking methods")
        FillChildNode1(9, "marking symbols")
        FillChildNode1(9, "miter")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "N")
        FillChildNode1(9, "nap")
        FillChildNode1(9, "non woven fabrics")
        FillChildNode1(9, "notching seams")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "O")
        FillChildNode1(9, "overlock stitch")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "P")
        FillChildNode1(9, "placket")
        FillChildNode1(9, "pivot")
        FillChildNode1(9, "pleats")
        FillChildNode1(9, "pleats - box")
        FillChildNode1(9, "pleats - inverted")
        FillChildNode1(9, "pleats - knife")
        FillChildNode1(9, "pleats - trouser")
        FillChildNode1(9, "pressing")
        FillChildNode1(9, "princess seams")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "R")
        FillChildNode1(9, "raw edge")
        FillChildNode1(9, "reinforcement stitches")
        FillChildNode1(9, "right side (RS)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "S")
        FillChildNode1(9, "seam allowance")
        FillChildNode1(9, "seam finishes")
        FillChildNode1(9, "seam line")
        FillChildNode1(9, "seams - flat-felled")
        FillChildNode1(9, "seams - french")
        FillChildNode1(9, "seams - mock flat-felled")
        FillChildNode1(9, "sleeve markings")
        FillChildNode1(9, "selvage")
        FillChildNode1(9, "serging")
        FillChildNode1(9, "slip stitch")
        FillChildNode1(9, "stay stitching")
        FillChildNode1(9, "stitch in the ditch")
        FillChildNode1(9, "stitch length")
        FillChildNode1(9, "stitch width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "T")
        FillChildNode1(9, "tailor tacks")
        FillChildNode1(9, "Top stitch")
        FillChildNode1(9, "trimming seams")
        FillChildNode1(9, "tucks")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "U")
        FillChildNode1(9, "understitching")
        FillChildNode1(9, "universal needles")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "W")
        FillChildNode1(9, "wrong side (WS)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvGlossary, 8, "", "Z")
        FillChildNode1(9, "zig zag stitch")
        FillChildNode1(9, "zippers - centered")
        FillChildNode1(9, "zippers - exposed")
        FillChildNode1(9, "zippers - fly")
        FillChildNode1(9, "zippers - invisible")
        FillChildNode1(9, "zippers - lapped")
        FillChildNode1(9, "zippers - separating")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the "A" root of the glossary.
        tvGlossary.SelectedNode = tvGlossary.Nodes(0)

    End Sub

    ''' <summary>
    ''' Fills tvVideos with four groups of video titles. Unlike the other trees, every root and
    ''' child here is given an Integer Tag right after it is created, and that number is what
    ''' distinguishes the entries.
    ''' </summary>
    Friend Sub SetVideosTree()

        FillRootNode(tvVideos, 10, "", "Quick Start  ")
        ' The root's Tag is replaced with an Integer. It equals the Tag of the group's first child
        ' (23 here, matching "Introduction" below), so choosing the heading and choosing its first
        ' video carry the same number.
        RootNode.Tag = 23 'quick start
        FillChildNode1(11, "Introduction")
        ' This Tag must be set immediately after FillChildNode1, because the next call replaces
        ' Nodx and a later assignment would label the wrong node.
        Nodx.Tag = 23
        FillChildNode1(11, "Taking Measurements")
        Nodx.Tag = 24
        FillChildNode1(11, "Fit Garments")
        Nodx.Tag = 25
        FillChildNode1(11, "Evaluating Fit")
        Nodx.Tag = 26
        FillChildNode1(11, "Getting Fit Assistance")
        Nodx.Tag = 27
        FillChildNode1(11, "Defaults and Settings")
        Nodx.Tag = 28
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvVideos, 10, "", "Program  ")
        ' The Program root takes 0, the same value as its "Introduction" child. Printing (36) and
        ' Measurements (5) follow the same pattern.
        RootNode.Tag = 0 'program Zoom
        FillChildNode1(11, "Introduction")
        Nodx.Tag = 0
        FillChildNode1(11, "Measuring and Fit")
        Nodx.Tag = 1
        FillChildNode1(11, "Style Editor - Classic Interface")
        Nodx.Tag = 2
        FillChildNode1(11, "Style Editor - Designer Interface")
        ' Tags are not in display order. Designer Interface gets 38 and Style Catalog 37, among 2,
        ' 3 and 4, so each number is tied to its label, not to its position in the list.
        Nodx.Tag = 38
        FillChildNode1(11, "Style Defaults")
        Nodx.Tag = 3
        FillChildNode1(11, "Style Catalog")
        Nodx.Tag = 37
        FillChildNode1(11, "Yardage Calculator")
        Nodx.Tag = 4
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvVideos, 10, "", "Printing  ")
        RootNode.Tag = 36
        FillChildNode1(11, "Printing Patterns")
        Nodx.Tag = 36
        FillChildNode1(11, "Custom Paper Sizes")
        Nodx.Tag = 39
        FillChildNode1(11, "Projector Printing")
        Nodx.Tag = 40
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvVideos, 10, "", "Measurements  ")
        RootNode.Tag = 5 'Measuring and Fit Introduction
        FillChildNode1(11, "Introduction")
        Nodx.Tag = 5
        FillChildNode1(11, "Marking the Body")
        Nodx.Tag = 6
        FillChildNode1(11, "Locating the Waistline")
        Nodx.Tag = 7
        FillChildNode1(11, "Chest Circumference")
        Nodx.Tag = 8
        ' For ProgramFlag 1, Center Front Length (19) comes before Center Back Length, and Front
        ' Shoulder Width (20) comes before Back Shoulder Width. For other values these two are
        ' skipped, and the remaining tags stay unchanged because each one is hard-coded.
        If udtGlobal.ProgramFlag = 1 Then
            FillChildNode1(11, "Center Front Length")
            Nodx.Tag = 19
        End If
        FillChildNode1(11, "Center Back Length")
        Nodx.Tag = 9
        If udtGlobal.ProgramFlag = 1 Then
            FillChildNode1(11, "Front Shoulder Width")
            Nodx.Tag = 20
        End If
        FillChildNode1(11, "Back Shoulder Width")
        Nodx.Tag = 10
        FillChildNode1(11, "Neck Circumference")
        Nodx.Tag = 11
        FillChildNode1(11, "Waist Circumference")
        Nodx.Tag = 12
        FillChildNode1(11, "Hip Circumference")
        Nodx.Tag = 13
        FillChildNode1(11, "Crotch Length")
        Nodx.Tag = 14
        FillChildNode1(11, "Height")
        Nodx.Tag = 15
        ' Bicep Circumference (16) is listed for ProgramFlag 1, 3, 4 or 5, so value 2 or any other
        ' value omits it.
        Select Case udtGlobal.ProgramFlag
            Case 1, 3, 4, 5
                FillChildNode1(11, "Bicep Circumference")
                Nodx.Tag = 16
        End Select
        ' Bra Cup Size (17) uses the same flag set as the bra cup entry in SetGetFitTree, 1, 4 or
        ' 5. Weight always comes last with 18.
        Select Case udtGlobal.ProgramFlag
            Case 1, 4, 5
                FillChildNode1(11, "Bra Cup Size")
                Nodx.Tag = 17
        End Select
        FillChildNode1(11, "Weight")
        Nodx.Tag = 18

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the Quick Start root, whose Tag is 23.
        tvVideos.SelectedNode = tvVideos.Nodes(0)
    End Sub

#Region "Fill Nodes"
    ''' <summary>
    ''' Appends a bold top-level node to tv and makes it the current RootNode. All later
    ''' FillChildNode1 calls go under it until the next call to this method. The same image index is
    ''' used for both normal and selected states, so the icon does not change on selection.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        ' Nodes.Add(String) creates the node and returns it, so RootNode refers to the node now
        ' shown in the tree.
        RootNode = tv.Nodes.Add(sText)
        ' A new Font is built from the tree's own font with Bold style, so roots keep the tree's
        ' family and size and differ only in weight.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        ' The Tag holds whatever string the caller passes, often the empty string. Several callers
        ' overwrite it afterwards with a letter or an Integer.
        RootNode.Tag = sTag

    End Sub

    ''' <summary>
    ''' Appends a second-level node under the current RootNode and records it in Nodx, so the caller
    ''' can set its Tag or font and FillChildNode2 can add beneath it. No Tag is set, so it stays
    ''' Nothing unless the caller assigns one.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sText As String)

        ' Requires RootNode to be set. Called before any FillRootNode, this line raises a
        ' NullReferenceException.
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex

    End Sub
    ''' <summary>
    ''' Appends a third-level node under Nodx, the most recent FillChildNode1 node. It requires that
    ''' at least one FillChildNode1 call came first in the same builder; otherwise the node would
    ''' attach to a child from an earlier group.
    ''' </summary>
    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        ' Unlike FillChildNode1, this sets the Tag, and every caller in this module passes the
        ' empty string.
        Nodx1.Tag = sTag

    End Sub
#End Region

End Module
