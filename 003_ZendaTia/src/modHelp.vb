' Builds HTML help pages as one growing string and writes each finished page to a file.
' GeneratePEHelpHTML clears the shared sBodyText and frames the page with head, logo, heading and
' closing calls. In between, GetPEHelpItem fills in the topic picked by an exact string match on
' its label. GeneratePrintScreenHelpHTML builds a fixed page of print-screen sections with no
' topic lookup. Both image helpers read each picture's pixel size, shrink wide pictures in
' proportion, and append table rows straight to the module field sBodyText, so their markup only
' lands in a page built in that field.
Imports FocusedTextBox.Constants

Module modHelp

#Region "Constants"

    ''' <summary>
    ''' Relative stylesheet path handed to the head builder for the topic page.
    ''' GeneratePrintScreenHelpHTML repeats the same text as a literal instead of reading this
    ''' field, so changing one does not change the other.
    ''' </summary>
    Private ReadOnly sCSSFile As String = "css\help.css"
    ''' <summary>
    ''' Column span passed as text to the table heading and list row builders. The image rows
    ''' written by PlaceHelpImageBelow and PlacePrintHelpImageBelow spell out colspan 3 themselves,
    ''' so a different value here would leave every image row at three columns while the other rows
    ''' change.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Computed once, when the module's fields are initialized, so gsSystemPath must already hold
    ''' its final folder at that moment; a later change to gsSystemPath is not picked up. The
    ''' trailing backslash lets each Case add a bare file name or a subfolder such as menus\
    ''' directly.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\PEHelp\"
    ''' <summary>
    ''' Folder for the printing topics inside GetPEHelpItem, with the same one-time initialization
    ''' rule as sImagePath. GeneratePrintScreenHelpHTML does not use it; that page reads from a
    ''' separate PrintScreen folder.
    ''' </summary>
    Private ReadOnly sPrintImagePath As String = gsSystemPath & "\Help\Images\PrintHelp\"

#End Region

#Region "Variables"

    ''' <summary>
    ''' The page under construction. Both page builders clear it before starting, and both image
    ''' helpers append to this field directly rather than to a parameter. A page assembled in any
    ''' other string would therefore get its text but not its pictures. Because it is shared module
    ''' state, two pages built at the same time would interleave their markup.
    ''' </summary>
    Private sBodyText As String

    ''' <summary>
    ''' Pending picture for the current topic. A Case branch leaves its last or only image path
    ''' here, and the check after the Select places it. An empty value means the topic ends without
    ''' a trailing picture.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Caption for the pending picture. When it is empty, PlaceHelpImageBelow writes the image row
    ''' but no caption row.
    ''' </summary>
    Private sCaption As String

#End Region

#Region "Pattern Editor Help HTML"

    ''' <summary>
    ''' Regenerates the topic page for sHelpItem and overwrites the file named by gsHelpHTML. The
    ''' order matters: reset the body, add the head, logo and blue table heading, fill in the topic,
    ''' then close the table, add the gray footer and end the document before the single write.
    ''' Passing the module field itself to GetPEHelpItem lets the image rows, which
    ''' PlaceHelpImageBelow writes to that field, fall between the topic's text rows in call order.
    ''' </summary>
    Friend Sub GeneratePEHelpHTML(ByVal sHelpItem As String)

        Dim sHTMLImage As String = gsSystemPath & "\Help\Images\misc\MisaVio" & udtGlobal.ProgramExt & ".png"

        ' Starting from empty discards the previous page, which otherwise stays in the module
        ' field after the last call has written it out.
        sBodyText = String.Empty

        ' The head must come first and the closing calls last; everything in between appears on
        ' the page in the same order as the calls.
        InsertHTMLHeadHTML("PatternMaster Help", sCSSFile, sBodyText)
        PlaceLogoImageHTML(sBodyText)
        InsertTableHeadingHTML("PatternMaster Help", gsBlueDivider, sColSpan, sBodyText)

        ' The topic branch also places pictures through PlaceHelpImageBelow, which writes to this
        ' same module field. Passing the field by reference, not a copy held in a local, keeps the
        ' text rows and image rows in one string and in the order they were produced.
        GetPEHelpItem(sHelpItem, sBodyText)

        ' Closing the table after the topic lets both the topic rows and the image rows sit inside
        ' the table opened by the heading call above.
        EndHTMLTableHTML(sBodyText)
        InsertHelpFooterHTML(sBodyText, gsGrayDivider)
        EndHTMLDoc(sBodyText)

        ' False truncates any existing file, so each call replaces the previous topic instead of
        ' adding to it. The Using block flushes and closes the writer even if WriteLine throws.
        ' WriteLine adds one newline after the markup.
        Using sw As New IO.StreamWriter(gsHelpHTML, False)
            sw.WriteLine(sBodyText)
        End Using

    End Sub

    ''' <summary>
    ''' Emits the section for one topic. It clears the pending picture, writes the topic label as
    ''' the main heading, then runs the matching Case. The Case adds text rows, numbered or bulleted
    ''' lists, notes and subheadings, and places any extra pictures on the spot. After the Select,
    ''' the last picture left in sImageName is placed. A topic's final picture therefore follows all
    ''' of its text even when the branch assigns it before writing any text. The parameter sBodyText
    ''' hides the module field of the same name inside this method.
    ''' </summary>
    Friend Sub GetPEHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)

        ' Both fields outlive each call, so clearing them is required. Without it, a topic that
        ' assigns no picture would repeat the previous topic's picture and caption below its own
        ' text.
        sImageName = ""
        sCaption = ""

        ' The heading is the key exactly as passed, so even a label that reaches Case Else appears
        ' as the page heading above the prompt to pick a topic.
        InsertHelpH1(sHelpItem, sBodyText)

        ' Matching is plain string equality on the whole label, including the shortcut in
        ' parentheses, under the file's Option Compare setting. A label that differs in spelling
        ' or spacing falls to Case Else, and so does one that differs in letter case when
        ' comparison is binary. Some Case lines list two or three labels that share one page.
        Select Case sHelpItem

            ' The picture and caption are assigned before any text, but the placement after the
            ' Select puts the picture below the description and the five numbered steps. The
            ' caption is the label itself.
            Case "Align (AL)"
                sImageName = sImagePath & "align1.png"
                sCaption = sHelpItem

                InsertHelpRow("Align (AL) rotates a piece to meet another piece.  It can be used to create collars and facings and to check the shape of curves and other pattern parts that must match.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to align and choose Align (AL) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first point on the selected objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the second point on the selected objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first point on the target objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the second point on the target objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Same shape as the Align topic: deferred picture, one description row, then a
            ' numbered list, here four steps long.
            Case "Arc (AR)"
                sImageName = sImagePath & "arcs.png"
                sCaption = sHelpItem

                InsertHelpRow("Arc (AR) creates a three point arc when the two end points and a point along the arc are specified.  This object is used to create armscye, neckline, waistline, and other precise curves.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Arc (AR) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the start point for the arc.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to place the end point of the arc.  A rubberbanding arc will appear to guide you in placing the mid point.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance for the arc mid point.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' The longest of the plain numbered topics, with nine steps covering both directions
            ' of the circle conversion. The description text ends in spaces, which a browser
            ' collapses when it renders.
            Case "Calculator (CA)"
                sImageName = sImagePath & "calculator.png"
                sCaption = sHelpItem

                InsertHelpRow("Calculator provides basic calculator functions for adding, subtracting, multiplying, and dividing as well as calculating the circumference and radius of circles.  The circumference to radius converter can be used to determine the radius necessary to create circles for sleeves, skirts, and flounces with a specific circumference.  ", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To open the calculator, choose Calculator (CA) from the Utilities menu.", sBodyText)
                AppendNumberedListItemHTML("For adding, subtracting, multiplying and dividing, use as you would any desktop calculator.", sBodyText)
                AppendNumberedListItemHTML("To calculate the radius of a circle when you know the finished circumference, enter the finished circumference on the Calculator key pad.", sBodyText)
                AppendNumberedListItemHTML("Choose to display the radius for a full circle, 1/4 circle, 1/2 circle, or 3/4 circle.", sBodyText)
                AppendNumberedListItemHTML("Press the Circ -> Rad button.", sBodyText)
                AppendNumberedListItemHTML("The radius for the circumference will be displayed.", sBodyText)
                AppendNumberedListItemHTML("To calculate the circumference of the circle when you know the radius, enter the radius on the Calculator key pad.", sBodyText)
                AppendNumberedListItemHTML("Press the Rad -> Circ button.", sBodyText)
                AppendNumberedListItemHTML("The circumference will be displayed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' A note row follows the numbered list, so the deferred picture appears after the note
            ' rather than directly under the steps.
            Case "Calculate and Scale (CT)"
                sImageName = sImagePath & "calcscale.png"
                sCaption = sHelpItem

                InsertHelpRow("Calculate and Scale can be used to scale patterns digitized from photographs to their correct size.  The patterns to scale should contain a calibration square or line of known dimensions prior to taking the digital photograph of the patterns.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to scale and choose the Calculate and Scale command from the Utilities menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the length to scale from such as the measured length of one side of the calibration square or line after tracing the digital photographs.", sBodyText)
                AppendNumberedListItemHTML("Enter the length to scale to such as the original length of one side of the calibration square or the line.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to scale the objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("Select one or more objects in the drawing and press the Plus signs next to the Scale From and Scale To boxes to enter those lengths.", sBodyText)

            ' This topic has no description row. The numbered list starts right after the heading,
            ' and the picture captioned with the label comes last.
            Case "Change Object Settings (CH)"
                sImageName = sImagePath & "change.png"
                sCaption = sHelpItem

                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To change the color, style, or width of existing objects, select the desired objects to change and choose Change Object Properties (CH) from the Objects menu.", sBodyText)
                AppendNumberedListItemHTML("Check the box next to each property that you wish to change to enable it.", sBodyText)
                AppendNumberedListItemHTML("Make the desired changes and press Apply.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Text comes first here, and the two pictures follow it. The first picture is placed
            ' inside the branch; the second is left for the placement after the Select.
            Case "Clicking"

                InsertHelpRow("There is one concept essential to the successful use of the Pattern Editor:  Clicking and Snapping.  Some commands require clicking on an object or anywhere inside the drawing screen and other commands require snapping to an existing point on the screen.  It is critical that these instructions be followed every time.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Clicking is indicated when the program needs input but finding an exact point is not critical.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To CLICK, Press down on the LEFT mouse button and then, without dragging the mouse, let up the LEFT mouse button.  ", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "clicksnap2.png"
                sCaption = "CLICK with LEFT mouse button"
                ' Placed now because the next two assignments overwrite sImageName and sCaption.
                ' Only the last pair survives to the shared placement at the end of the method.
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "clicksnap.png"
                sCaption = "Click on the Command Line"

            ' A standard drawing-tool topic: deferred picture, one description row and four
            ' numbered steps, one of which points to direct distance entry.
            Case "Circle (CI)"
                sImageName = sImagePath & "circles.png"
                sCaption = sHelpItem

                InsertHelpRow("Circle (CI) draws circles based on a center point and radius.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Circle (CI) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the center point for the circle. A rubberbanding circle representing the circumference of the circle moves with the cursor. ", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to place the second point as the radius of the circle.", sBodyText)
                AppendNumberedListItemHTML("Use Direct Distance Entry by typing the radius on the command line and pressing the Enter key.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' This topic has only a bullet list with arrow markers and no description row. It ends
            ' with the command line picture captioned with the label.
            Case "Command Line"
                sImageName = sImagePath & "cmdline.png"
                sCaption = sHelpItem

                'Create bullet list part of row
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once a command has been selected, instructions for using the command appear on the Command Line below the top toolbar. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Command Line will guide you through using all of the Pattern Editor commands. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for instructions on when to Click and when to Snap.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' The construction point text is followed by a note and three pictures. The first two
            ' are placed inside the branch, and the grouped variant is left pending for the final
            ' placement.
            Case "Construction Pts (CP)"
                ' Doubled quote characters in a VB string literal become one literal quote in the
                ' emitted HTML text.
                InsertHelpRow("Construction points appear as a tiny ""x"" on each object and do not print.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Moving constructions points will change the shape or the location of the object on the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction points cannot be deleted without deleting the object.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "They mark the start point and end point of each line; the start point, mid point, and end point of each arc; the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction Points can be turned on or off in drawings to aid in locating points for snapping and moving.  This utility is an on / off toggle.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When construction points are on and objects are UNGROUPED, the tiny Xs will define each object (line, arc, etc.) will be visible.  When construction points are off and objects are UNGROUPED, the tiny Xs will not be visible.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When construction points are on and objects are GROUPED, an asterisk will appear in the center of each grouped object.  When construction points are off and objects are GROUPED the askterisk will not be visible.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("Zoom in to view the constuction points to determine if the boundary of a pattern is closed. ", sBodyText)

                sImageName = sImagePath & "constructionpoints.png"
                sCaption = sHelpItem
                ' Each picture that is not last must be placed before its path variable is reused;
                ' otherwise only the final assignment would ever reach the page.
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "cponoff.png"
                sCaption = "Construction Points On / Objects Ungrouped"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "cpgroupedonoff.png"
                sCaption = "Constructions Points On / Objects Grouped"

            ' Deferred picture, one description row and four numbered steps; the step text itself
            ' explains how the two clicked points set the offset between copies.
            Case "Copy Objects (CO)"
                sImageName = sImagePath & "copy.png"
                sCaption = sHelpItem

                InsertHelpRow("Copy Objects (CO) makes an exact duplicate of the selected objects.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select one or more objects to copy and choose the Copy Objects (CO) command from the Transform menu.  The Copy Objects box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the number of copies and press Apply.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the starting point for the offset of each copy.  The distance and angle from this point to the next point will be used as the offset distance and direction for each new copy relative to the previous.  Neither point has to actually be on or even near the objects being copied.  ", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the ending point for the offset of the copies.  Hold the Control key down to place them exactly horizontal or exactly vertical.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Same layout as Copy Objects, with five steps and its own radial picture.
            Case "Copy Radial (RC)"
                sImageName = sImagePath & "radialcopy.png"
                sCaption = sHelpItem

                InsertHelpRow("Copy Radial (RC) creates one or more copies of selected objects radiating around a center point.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select one or more objects to copy.", sBodyText)
                AppendNumberedListItemHTML("Choose Copy Radial (RC) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the Span Angle for the copies in degrees.", sBodyText)
                AppendNumberedListItemHTML("Enter the total number of copies desired including the original.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the copies.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Two notes follow the list, so the deferred curve picture comes after both warnings.
            Case "Curve (CV)"
                sImageName = sImagePath & "parabola.png"
                sCaption = sHelpItem

                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Curve from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the first point of the Curve.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse and CLICK to place the second point of the Curve.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse to shape the Curve as desired and CLICK to complete the Curve.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("Curves SHOULD NOT be used to draw curves for patterns.  Use the Arc (AR) tool for patterns.  Curves CANNOT be graded or altered in Made to Fit.  The Curve should only be used in creating technical drawings and illustrations.", sBodyText)
                InsertHelpNoteHTML("Intersect (IN), Offset (OF) and other tools WILL NOT work with Curves.", sBodyText)

            ' No picture is assigned at the top. After the description and eleven steps, two
            ' pictures with the same caption follow: the first is placed inside the branch and the
            ' second is left pending.
            Case "Dart Transfer (DT)"

                InsertHelpRow("Dart Transfer (DT) is used to rotate darts to create new styles.  A point for transferring the dart may be placed on the line or arc with Locate Points (LP) prior to beginning the Dart Transfer process.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Determine the point on the line or arc for the new dart opening.  Use Locate Point, if necessary.", sBodyText)
                AppendNumberedListItemHTML("Choose Dart Transfer (DT) from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point for the new dart opening.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the dart point with the right mouse button.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of one dart leg.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the other dart leg.", sBodyText)
                AppendNumberedListItemHTML("Select the objects to be rotated to form the new dart and press Ok.", sBodyText)
                AppendNumberedListItemHTML("Enter the percentage of the dart angle to rotate from 1 to 100%.", sBodyText)
                AppendNumberedListItemHTML("Specify whether selected objects should be rotated clockwise or counterclockwise to close the dart.", sBodyText)
                AppendNumberedListItemHTML("Press Apply.  The new dart will be automatically created.", sBodyText)
                AppendNumberedListItemHTML("To complete the new dart, choose Line (LI), snap to the dart point, and then snap to the new dart end.  Select and delete the original dart legs if no longer needed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = sImagePath & "DartTransfer1.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "DartTransfer2.png"
                sCaption = sHelpItem

            ' Three description rows and no list. Two pictures share one caption; the first is
            ' placed immediately and the second is deferred.
            Case "Delete Invalid Objects (DI)"

                InsertHelpRow("Sometimes in the course of editing patterns, an invalid object (one that is smaller than 0.15 inches) is created.  If you start a line or an arc and SNAP to the same first and second point, a zero-length object can be placed.  Invalid objects can cause your files to zoom incorrectly and will cause errors in the Made to Fit and Grading processes.  ", sBodyText)
                InsertHelpRow("If your patterns zoom to a tiny magnification in the lower left corner of the Pattern Editor screen, you likely have one or more invalid objects.  These objects may appear as stray constructions points somewhere on your screen.  Invalid objects can also be found in the patterns.", sBodyText)
                InsertHelpRow("To remove these objects, choose Delete Invalid Objects on the Objects menu.  It is also a good practice to Delete Invalid Objects prior to grouping patterns and saving your files.  ", sBodyText)
                sImageName = sImagePath & "deleteinvalid.png"
                sCaption = "Delete Invalid Objects"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "deleteinvalid1.png"
                sCaption = "Delete Invalid Objects"

            ' One description row, five steps and a note. Then come two pictures with different
            ' captions, the second left for the final placement.
            Case "Direct Distance Entry"

                InsertHelpRow("Direct distance entry allows you to draw, edit, and move objects to exact dimensions or locations.  To draw a line of a specific length using direct distance entry:", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Line (LI) from the Create menu and CLICK or SNAP to place the first point.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse in the direction to draw the line.", sBodyText)
                AppendNumberedListItemHTML("On the keyboard, type the desired length of the line and press the ENTER key.  The length entered will appear on the command line and the line will be drawn the specified length.", sBodyText)
                AppendNumberedListItemHTML("Direct distance entry will work the same way for moving objects specific distances.", sBodyText)
                AppendNumberedListItemHTML("Watch the Command Line for direct distance entry prompts in other tools.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("Direct Distance Entry can be used with tools that do not display prompts on the Command Line such as Move Objects.", sBodyText)

                sImageName = sImagePath & "directdistance1.png"
                sCaption = "Direct Distance on the Command Line"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "directdistance2.png"
                sCaption = "Type distance on the keyboard"

            ' Three description rows and six bullets. Three pictures follow, the first from the
            ' menus subfolder of sImagePath; two are placed in the branch and the status bar
            ' picture is deferred.
            Case "Edit User Styles"
                InsertHelpRow("User styles are preset object settings you can save and load from the Pattern Editor status bar.", sBodyText)
                InsertHelpRow("Object settings include color, line type, and line width.", sBodyText)
                InsertHelpRow("Once selected on the status bar, objects added to the drawing will be draw with the color, line type, and line width set.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To create or edit user styles, choose Edit User Styles from the Objects menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name for the user style.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired line type, color, and line width.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to save the user style.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete a user style, select the style from the styles drop down box and press the Delete button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To load a user style, select it from the Styles combo box on the Pattern Editor status bar.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "menus\objectsmenu.png"
                sCaption = "Edit User Styles on Objects Menu"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "userstyles.png"
                sCaption = "Edit User Styles"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "objectsettings2.png"
                sCaption = "User Styles on Status Bar"

            ' The caption here is fixed text, not the label, so the caption row drops the shortcut
            ' in parentheses. The picture follows two rows and a note.
            Case "Erase Objects (ER)"
                sImageName = sImagePath & "eraseobjects.png"
                sCaption = "Erase Objects"

                InsertHelpRow("Erase objects removes selected objects from the drawing.", sBodyText)
                InsertHelpRow("Choose Undo (Ctrl-Z) to restore erased objects.", sBodyText)
                InsertHelpNoteHTML("Once the drawing has been saved, erased objects CANNOT be recovered.", sBodyText)

            ' A short topic: deferred picture, one description row and a two-step list.
            Case "Flip Horizontal (FH)"
                sImageName = sImagePath & "fliph.png"
                sCaption = sHelpItem

                InsertHelpRow("Flip Horizontal (FH) changes the orientation of objects right side up or upside down around a horizontal axis.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be flipped.", sBodyText)
                AppendNumberedListItemHTML("Choose Flip Horizontal (FH) from the Transform menu.  The objects will be flipped up side down or right side up around horizontal axis.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Mirror of the Flip Horizontal topic, with its own picture and two steps.
            Case "Flip Vertical (FV)"
                sImageName = sImagePath & "flipv.png"
                sCaption = sHelpItem

                InsertHelpRow("Flip Vertical (FV) changes the orientation of objects from left to right or right to left around a vertical axis.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be flipped.  ", sBodyText)
                AppendNumberedListItemHTML("Choose Flip Vertical (FV) from the Transform menu.  The objects will be flipped left to right or right to left around a vertical axis.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Seven steps after the description. Two of the item strings carry inline strong tags,
            ' so item text is written as HTML fragments rather than plain text.
            Case "Grid (GR)"
                sImageName = sImagePath & "grid.png"
                sCaption = sHelpItem

                InsertHelpRow("To display or change the size of the grid, choose Grid Settings (GR) from the Utilities menu.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Enter the desired number of rows and columns for the grid.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired height and width of each grid cell.", sBodyText)
                AppendNumberedListItemHTML("Select the desired grid color.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to create the new grid.", sBodyText)
                AppendNumberedListItemHTML("Use Grid Settings to add and delete rows and columns from the grid or to change color.", sBodyText)
                AppendNumberedListItemHTML("To toggle the display of the grid, choose <strong>View Grid (GV)</strong> from the Utilities menu.", sBodyText)
                AppendNumberedListItemHTML("To delete the grid, choose <strong>Delete Grid (GD)</strong> from the Utilities menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' The description uses doubled quotes to put a quoted word in the text. The list ends
            ' with the rule that grouped objects must be ungrouped before editing.
            Case "Group (Ctrl G)"
                sImageName = sImagePath & "groupobjects.png"
                sCaption = sHelpItem

                InsertHelpRow("Group Objects (CTRL G) ""blocks"" groups of objects so they act as one object. Group Objects also prepares patterns so they can be moved around on the Print screen as a single unit to increase printing efficiency.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be grouped.", sBodyText)
                AppendNumberedListItemHTML("Choose Group Objects (CTRL G) from the Objects menu. ", sBodyText)
                AppendNumberedListItemHTML("The selected objects will be grouped and can be moved around on the screen as one unit.", sBodyText)
                AppendNumberedListItemHTML("The construction points will disappear when the pattern has been grouped successfully.", sBodyText)
                AppendNumberedListItemHTML("Grouped objects cannot be edited into other shapes. Objects must be ungrouped before they can be edited.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' One description row, four steps and a closing note. The deferred picture lands after
            ' the note.
            Case "Intersect (IN)"
                sImageName = sImagePath & "intersect.png"
                sCaption = sHelpItem

                InsertHelpRow("Intersect (IN) lengthens or shortens objects to meet other objects.  The Intersect (IN) command only functions on lines and arcs.  Intersect is useful for cleaning up areas of the pattern where lines cross but are supposed to end in a point or a T-shaped intersection.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Intersect (IN) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to be trimmed or extended.   CLICK directly on the object and not on a construction point.  The side of the object clicked will be the side of the object retained after Intersect.  ", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to trim or extend to. ", sBodyText)
                AppendNumberedListItemHTML("The first object will be trimmed or extended to the second object.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("Intersect DOES NOT function with the Continuous Curve or Curve objects.", sBodyText)

            ' Builds three subsections, each with a subheading, a bullet list and a picture.
            ' Dividers separate the first and second, and the second and third. The first two
            ' pictures are placed inside the branch and the Shift key picture is deferred.
            Case "Keys"
                InsertHelpH2("Special Keys", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Bullet text carries strong tags, so the key names render in bold inside each
                ' bullet.
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>SPACE BAR:</strong>  To speed the editing process, press the SPACE BAR to repeat the last command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>ESCAPE:</strong>  Press the ESCAPE key to indicate completion of a task or to abort a command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>DELETE:</strong>  Select objects to be erased and press the DELETE key OR choose Delete from the Select menu or Touch Mode toolbar to remove selected objects from the drawing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>ALT:</strong>  Hold the ALT key down and click and drag with the left mouse button to PAN the screen.  Press Escape to end Pan.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>CONTROL:</strong>  Hold the Control key down to draw a perfectly straight line.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "keyboard.png"
                sCaption = "Special Keys"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The divider comes after the picture has been placed, so it separates one
                ' finished subsection from the next subheading.
                InsertHelpImageDivider(sBodyText)
                InsertHelpH2("Control (CTRL) Key", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Control key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "controlkey.png"
                sCaption = "Control Key"
                PlaceHelpImageBelow(sImageName, sCaption)

                InsertHelpImageDivider(sBodyText)
                InsertHelpH2("Shift Key", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The SHIFT key is used to build selection sets. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the SHift key down and CLICK on an object one at a time to SELECT or DESELECT it. ", sBodyText)
                ' Inline span with stylesheet class names; the classes must exist in the
                ' stylesheet named by sCSSFile for the emphasis to show.
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects will turn <span class=""txt-dkred txt-lg""><strong>RED </strong></span>as they become selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects <strong>MUST BE SELECTED</strong> before they can be edited.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "shiftkey.png"
                sCaption = "Shift Key"

            ' The shortest drawing topic: no description row, three numbered steps and a deferred
            ' picture captioned with the label.
            Case "Line (LI)"
                sImageName = sImagePath & "lines.png"
                sCaption = sHelpItem

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Line (LI) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the first point.  A rubberbanding line will appear.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance for the second point.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Deferred picture, one description row and a two-step list.
            Case "Locate Mid Point (LM)"
                sImageName = sImagePath & "locatemidpoint.png"
                sCaption = sHelpItem

                InsertHelpRow("Locate Mid Point (LM) places a point at the mid point of a selected line or arc.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the object on which to locate the point.", sBodyText)
                AppendNumberedListItemHTML("Choose the Locate Mid Point (LM) command from the Tools menu. A point will be placed at the mid point of the line or arc.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Five steps after the description. The picture is deferred as in the other plain tool
            ' topics.
            Case "Locate Points (LP)"
                sImageName = sImagePath & "locate.png"
                sCaption = sHelpItem

                InsertHelpRow("Locate Points (LP) allows precise placement of a point on a line or arc.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the object on which to locate the point and choose Locate Points (LP) from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the object to measure from. The Locate Points box will appear.", sBodyText)
                AppendNumberedListItemHTML("Choose to locate a single point or multiple points in the Locate Points box.", sBodyText)
                AppendNumberedListItemHTML("If placing a single point, enter the distance for placement of the point. ", sBodyText)
                AppendNumberedListItemHTML("If placing multiple points, select Multiple Points, enter the desired number of points and press the Apply button.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Five steps after the description, the last of them pointing to the reset command
            ' documented under its own label further down.
            Case "Match Object (MO)"
                sImageName = sImagePath & "matchobject.png"
                sCaption = sHelpItem

                InsertHelpRow("Match Object (MO) changes the current object properties for type, color, width, and style to match the properties of the selected object.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select an object in the drawing with the desired properties.", sBodyText)
                AppendNumberedListItemHTML("Choose Match Object (MO) from the Objects menu, the top toolbar, or type MO.", sBodyText)
                AppendNumberedListItemHTML("The object property settings in the Status bar at the bottom of the screen will change to match those properties of the selected objects.", sBodyText)
                AppendNumberedListItemHTML("Add any desired objects.", sBodyText)
                AppendNumberedListItemHTML("Choose Reset Object Defaults (RF) from the Objects menu to reset properties for type, color, style, and width back to their default setttings.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' One row, then a third-level subheading and three bullets about selection. The
            ' deferred picture is captioned with the label.
            Case "Measure"
                InsertHelpRow("The Pattern Editor provides four methods for measuring objects: the Command Line, Measure Distance (MS), Measure Angle (MA), and Tape Measure (TM). ", sBodyText)
                InsertHelpH3("The Command Line is the fastest way to measure.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more objects by CLICKING on them or dragging a selection window around them.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the Shift key down to select multiple objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The lengths of all of the selected objects will be displayed on the command line.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "measure1.png"
                sCaption = sHelpItem

            ' Five steps after the description, ending with where the result is shown. The picture
            ' is deferred.
            Case "Measure Angle (MA)"
                sImageName = sImagePath & "measure2.png"
                sCaption = sHelpItem

                InsertHelpRow("Measure Angle (MA) determines the angle between two lines and reports the result.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Measure Angle from the Measure menu, the side toolbar, or type MA.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the vertex of the angle (point where two lines intersect or meet at a point; often the point of a dart.)  A rubberbanding line connects the starting point to the current cursor location.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first end point.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the second end point.", sBodyText)
                AppendNumberedListItemHTML("The angle is displayed in degrees on the Measure Angle docker.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Only two numbered steps and no description row, followed by the deferred picture.
            Case "Measure Distance (MS)"
                sImageName = sImagePath & "measure4.png"
                sCaption = sHelpItem

                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Measure Distance (MS).", sBodyText)
                AppendNumberedListItemHTML("SNAP to each point to measure.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' The note is written before the numbered list here, so it appears between the
            ' description and the steps, not after them.
            Case "Mirror (MI)"
                sImageName = sImagePath & "mirror.png"
                sCaption = sHelpItem

                InsertHelpRow("Mirror (MI) creates a mirror image copy of selected objects. The original selection is retained. Use the Mirror command to save time in drawing symmetrical objects (a pocket, a bodice back, etc.). Simply draw one side of the object, then make a mirror copy to create the other side.", sBodyText)
                InsertHelpNoteHTML("If a mirror line is not already in the desired location, place a line about which to mirror the objects. The mirror line will be deleted upon finishing the tool.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be mirrored.", sBodyText)
                AppendNumberedListItemHTML("Choose the Mirror (MI) command.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the mirror line. The selection will be ""mirrored"" about the line and the mirror line will be deleted. The mirrored image will be the same distance away from the mirror line as the original objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Six steps after the description; the description refers readers to True Dart, which
            ' is handled by its own Case further down.
            Case "Move Dart Point (MD)"
                sImageName = sImagePath & "movedartpoint.png"
                sCaption = sHelpItem

                InsertHelpRow("Move Dart Point (MD) relocates the dart end point away from the apex of the bust point . This changes a working dart into a design dart. Dart ends must be closed before using Move Dart Point. (See True Dart.)", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Move Dart Point (MD) command.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the center line of the dart to change.", sBodyText)
                AppendNumberedListItemHTML("CLICK on one dart leg.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the other dart leg. ", sBodyText)
                AppendNumberedListItemHTML("SNAP to the dart point. The Move Dart Point box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the distance to move the dart point away from the original point and press Apply.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' No description row; five numbered steps, then the deferred picture captioned with
            ' the label.
            Case "Move Objects"
                sImageName = sImagePath & "moveobjects.png"
                sCaption = sHelpItem

                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To move objects, select the objects to move.", sBodyText)
                AppendNumberedListItemHTML("The cursor style will change to look like four arrows pointing in opposite directions as the cursor moves over the selected objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to a point on any of the objects.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse in the direction to move the selected objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to move the objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Two procedures, each with a subheading and a numbered list, separated by a picture
            ' and a divider. The first picture is placed inside the branch and the shared-points
            ' picture is deferred.
            Case "Move Point (MP)"
                InsertHelpRow("Move Point (MP) moves a point on an object to a new location changing the size or shape of the objects that are defined by that point.", sBodyText)
                InsertHelpH2("To move one point on one object:", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Move Point (MP) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object containing the point to be moved.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point to be moved.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP or ENTER a distance to set the point in the new location.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImageName = sImagePath & "moveonepoint.png"
                sCaption = "Move ONE point on ONE object"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The divider separates the first procedure's picture from the second subheading.
                InsertHelpImageDivider(sBodyText)
                InsertHelpH2("To move a point shared by two or more objects:", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Move Point (MP) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point shared by two or more objects to be moved.", sBodyText)
                AppendNumberedListItemHTML("After the points are selected, all objects with points at the location defined in step 2 will drag with the cursor to provide a dynamic preview of the objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to set the points in a new location. The point is moved to the new location and the size and/or shape of the selected objects are changed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImageName = sImagePath & "movemultiplepoints.png"
                sCaption = "Move SHARED points"

            ' One description row and the deferred picture; no list.
            Case "New (FN)"
                sImageName = sImagePath & "newfile.png"
                sCaption = sHelpItem

                InsertHelpRow("New (FN) clears the drawing screen.  This command CANNOT be undone.", sBodyText)

            ' Four steps after the description, then the deferred picture.
            Case "Object Information (OI)"
                sImageName = sImagePath & "objectinformation.png"
                sCaption = sHelpItem

                InsertHelpRow("Object Information (OI) provides a detailed description of each selected object including type, location in the drawing, and length.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects.", sBodyText)
                AppendNumberedListItemHTML("Choose the Object Information (OI) command from the Objects menu.", sBodyText)
                AppendNumberedListItemHTML("The Object Information box will appear.", sBodyText)
                AppendNumberedListItemHTML("Press Done when finished.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' No description row: the list comes first, then a note, then two pictures. The first
            ' picture is placed inside the branch and the status bar picture is deferred.
            Case "Object Settings (OP)"
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To set the color, style and width of all objects, choose Object Settings from the Objects menu or select the desired setting to change the from the status bar at the bottom of the screen.", sBodyText)
                AppendNumberedListItemHTML("Select the desired color from the color picker.", sBodyText)
                AppendNumberedListItemHTML("Select the desired style (solid, dashed, etc.) and width and press Apply.", sBodyText)
                AppendNumberedListItemHTML("You can also change settings on the bottom status bar on the Pattern Editor screen.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("These settings only affect new objects placed in the drawing.  See Change Object Properties (CH) to change the properties of existing objects.", sBodyText)

                sImageName = sImagePath & "objectsettings.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "objectsettings2.png"
                sCaption = "Object Settings on Status Bar"

            ' After the description, a numbered list, a bullet list and a closing note follow, and
            ' the deferred picture comes after the note.
            Case "Offset (OF)"
                sImageName = sImagePath & "offset.png"
                sCaption = sHelpItem

                InsertHelpRow("Offset (OF) creates a parallel matching line or arc at a fixed distance from a selected object. The new object can be drawn on either side of the original and will be of the same object type (line or arc) as the original.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Offset (OF) from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired offset distance and press Apply.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to offset.", sBodyText)
                AppendNumberedListItemHTML("Move the mouse to se a preview of the offset object.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the side to place the offset object.", sBodyText)
                AppendNumberedListItemHTML("Press Apply or Space Bar to repeat Offset.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Use the Offset (OF) command to create facings and add seam allowances.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the spacebar to repeat the Offset command.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("Offset can only be used on LINES and ARCS.  Offset will not work on CIRCLES or CURVES.", sBodyText)

            ' Two labels share this page. Both pictures take the label that was actually passed as
            ' their caption, so the caption text changes with the menu entry that opened the help.
            Case "Open Files (Ctrl O)", "Open Files (FO)"
                InsertHelpRow("To open existing Pattern Editor files, choose Open (CTRL O) or Merge (FM) from the File menu.  The Open command <strong>clears</strong> the current drawing window before opening the selected file.  The Merge command retains the objects in the current drawing and adds the selected file to existing objects.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If necessary, change the path and drive to locate the file you wish to open and then select the desired file to open.  A preview will appear in the preview window.", sBodyText)
                ' Bullet text embeds strong tags around button names, so these strings are HTML.
                AppendBulletItemHTMLArrow(GetArrowColor, "Uncheck the <strong>Ungroup</strong> box on the toolbar if you do not wish to ungroup the patterns when they are opened onto the Pattern Editor drawing screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the file name from the list box and press <strong>Open</strong> on the toolbar.  The dialog box closes and the selected file opens.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open the folder in the Windows File Manager, press <strong>Folder</strong> on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete a file, select it in the list and press <strong>Delete</strong> on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To view, open, or delete recent files, click on the <strong>Recent</strong> tab.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To view, open, or delete back up files, click on the <strong>Back Up</strong> tab.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "openfile1.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "openfile2.png"
                sCaption = sHelpItem

            ' Two rows and three bullets, then the Control key picture that the Keys topic uses as
            ' well.
            Case "Ortho Mode"

                InsertHelpRow("Ortho Mode is the ability to draw a line exactly horizontal or exactly vertical.", sBodyText)
                InsertHelpRow("To toggle Ortho Mode, hold the Control key down to draw a perfectly straight line.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Control key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "controlkey.png"
                sCaption = "Control Key"

            ' The description, then two bullets. The before picture is placed inside the branch
            ' and the after picture is deferred, so they appear in that order.
            Case "Pan Once (PA)"
                InsertHelpRow("Pan Once (PA) shifts the drawing view once without changing the magnification of the objects in the drawing. ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click and hold down the left mouse button and drag the cursor to the new location.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click down to place the drawing in the new location.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "Pan1.png"
                sCaption = "Before Pan"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Pan2.png"
                sCaption = "After Pan"

            ' Uses the same before and after pictures as Pan Once; only the text differs, with
            ' four bullets that end the pan with Escape.
            Case "Pan (ALT)"

                InsertHelpRow("Pan (ALT) shifts the drawing view without changing the magnification of the objects in the drawing. Pan (ALT) allows the drawing to be moved multiple times until the ESCAPE key is pressed.", sBodyText)
                'Create bullet list part of row
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Position the cursor at the start location and hold down the <strong>ALT</strong> key.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click and hold down the left mouse button and drag the cursor to the new location.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Release the <strong>ALT</strong> key and the left mouse button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press <strong>ESCAPE</strong> to end Pan.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "Pan1.png"
                sCaption = "Before Pan"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Pan2.png"
                sCaption = "After Pan"

            ' Thirteen numbered steps after the description, the longest list in the method,
            ' followed by the deferred symbol picture.
            Case "Place Symbol (PS)"
                sImageName = sImagePath & "placesymbol.png"
                sCaption = sHelpItem

                InsertHelpRow("Place Symbol is used to add pattern marking symbols such as buttonholes, Place on Fold lines and grainlines.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Place Symbol from the Design menu.  The Place Symbols box will appear.", sBodyText)
                AppendNumberedListItemHTML("Select the desired symbol from the list box.", sBodyText)
                AppendNumberedListItemHTML("Enter the Length or Diameter if applicable.  Enter the number of copies.  Set the offset distance if the number of copies is greater than 1.  Set the direction either horizontal or vertical.", sBodyText)
                AppendNumberedListItemHTML("Press the Place button and position the symbol on the screen and CLICK or SNAP the symbol into place.", sBodyText)
                AppendNumberedListItemHTML("You can add multiple copies of the same symbol by repeatedly pressing the Place button.", sBodyText)
                AppendNumberedListItemHTML("Select the desired color for the symbol from the Color Edit box.", sBodyText)
                AppendNumberedListItemHTML("To change the orientation or scale, select the symbol and choose a tool on the Place Symbols docker.", sBodyText)
                AppendNumberedListItemHTML("To rotate the symbol 90 degrees, press the Rotate button.", sBodyText)
                AppendNumberedListItemHTML("To flip the symbol up-side down or right-side-up, press one of the Flip buttons.", sBodyText)
                AppendNumberedListItemHTML("To tilt the symbol one degree at a time, press the Tilt + or Tilt - buttons.", sBodyText)
                AppendNumberedListItemHTML("To change the size of the symbol, enter new horizontal and vertical percentage values in the boxes and press the Scale button.  For example, to double the size, enter 50 in the horizontal and vertical boxes, choose Grow, and press Scale.  The horizontal and vertical values do not have to be the same.", sBodyText)
                AppendNumberedListItemHTML("To align the symbol to another object, press the Align button.  This works in the same manner as the Align command under the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("When finished placing and adjusting symbols, close the Place Symbols box.", sBodyText)
                AppendNumberedListItemHTML("To delete a symbol from the drop down box, press the Delete Symbol button.  This command CANNOT be undone.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' The caption is fixed text rather than the label. The bullets repeat the standard
            ' points half of the Point Types topic.
            Case "Point (PO)"
                sImageName = sImagePath & "standardpoints.png"
                sCaption = "Standard Points"

                InsertHelpRow("Standard Points are actual objects drawn and placed on the screen to mark exact locations.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Point (PO) from the Create menu to draw standard points.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Just like the lines, arcs, circles, and rectangles, standard points can be moved separately and deleted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Standard points will appear as a small cross shape and can be printed and plotted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Locate Points and Locate Mid Point tools place standard points on the screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two subsections, construction points and then standard points, each with a
            ' subheading, bullets and a picture, separated by a divider. The second picture is
            ' deferred.
            Case "Point Types"

                InsertHelpRow("The Pattern Editor uses two different point types to aid in the editing process: Construction Points and Standard Points.", sBodyText)
                InsertHelpH2("Construction points appear as a tiny ""x"" on each object and do not print.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Moving constructions points will change the shape or the location of the object on the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction points cannot be deleted without deleting the object.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "They mark the start point and end point of each line; the start point, mid point, and end point of each arc; the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The display of the construction points can be turned off and on under the Utilities menu.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "constructionpoints.png"
                sCaption = "Construction Points"
                PlaceHelpImageBelow(sImageName, sCaption)

                InsertHelpImageDivider(sBodyText)
                InsertHelpH2("Standard Points are actual objects drawn and placed on the screen to mark exact locations.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Point (PO) from the Create menu to draw standard points.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Just like the lines, arcs, circles, and rectangles, standard points can be moved separately and deleted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Standard points will appear as a small cross shape and can be printed and plotted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Locate Points and Locate Mid Point tools place standard points on the screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "standardpoints.png"
                sCaption = "Standard Points"

            ' Three labels share this page. Its pictures come from sPrintImagePath, not the editor
            ' folder, and two are placed inside the branch before the third is deferred.
            Case "PDF Files", "Print to PDF", "PDF Patterns"
                InsertHelpRow("PDF files are most typically opened by Adobe Reader or programs such as Word. Patterns and Reports can be saved to the PDF file format.", sBodyText)
                InsertHelpRow("Patterns from all modules and libraries can be PRINTED to a PDF file.  Reports can be saved to PDF.", sBodyText)
                InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
                InsertHelpRow("If you are unfamiliar with printing to PDF, see the article Printing to PDF on the Articles tab on the Help screen. ", sBodyText)

                sImageName = sPrintImagePath & "PDFFile.png"
                sCaption = "PDF Document"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintPDFDriver.png"
                sCaption = "PDF Printer Driver"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintToPDF.png"
                sCaption = "Printing to PDF Article"

            ' Three labels share this page: a bullet list and a single deferred picture from the
            ' print folder.
            Case "Printing Patterns", "Print Screen", "Print Patterns"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Print screen displays all patterns in a grid drawn to the selected paper size and paper orientation. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Print Screen provides several tools for arranging your patterns to print as efficiently as possible.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Review the Print Screen topics for details on the Print Screen tools.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                sImageName = sPrintImagePath & "PrintScreen.png"
                sCaption = "Print Screen"

            ' The first picture has an empty caption, so PlaceHelpImageBelow writes no caption row
            ' for it. The second picture is deferred with its own caption.
            Case "All to Black"

                InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
                sImageName = sPrintImagePath & "PrintAllToBlackToolbar.png"
                sCaption = ""
                ' Called with an empty caption, so this picture is followed directly by the next
                ' divider row.
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintAlltoBlack.png"
                sCaption = "Print All to Black"

            ' A description row, a note and five bullets come before three pictures: two placed
            ' inside the branch and the page layout picture deferred.
            Case "Assembling the Patterns"
                InsertHelpRow("Follow the steps below to assemble your printed patterns.", sBodyText)
                InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Patterns will print with 1/4 pie-shaped registration marks in each corner. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>The pages MUST overlap. The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reduce the number of pages to assemble, try legal size or banner paper. You can create inexpensive banner paper from dot-matrix style paper by tearing the holes off the sides.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sPrintImagePath & "PrintMarks.png"
                sCaption = "Print Marks"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrinterNumbers.png"
                sCaption = "Row and Column and Page Numbering"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PageLayout.png"
                sCaption = "Page Layout"

            ' A bullet list of setting names sits between two description rows, followed by one
            ' deferred picture.
            Case "Default Print Settings"
                InsertHelpRow("The following settings can be set as defaults on the System Tools Settings screen.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Line Width", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "All to Black", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Registration Mark Style", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Suppress Print Marks and Numbering", sBodyText)
                EndBulletListRowHTML(sBodyText)
                InsertHelpRow("Suppress Print Marks and Numbering turns off the printing of the registration marks and the row and column numbers at the bottom of the page.  This is useful if you are printing to a plotter or large format printer.", sBodyText)
                sImageName = sPrintImagePath & "PrintSettings.png"
                sCaption = "Default Print Settings"

            ' Three pictures follow the description: an uncaptioned toolbar strip and the before
            ' picture, both placed inside the branch, then the after picture, which is deferred.
            Case "Flip Patterns"
                InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
                sImageName = sPrintImagePath & "PrintFlipToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintFlipBefore.png"
                sCaption = "Before Flip"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintFlipAfter.png"
                sCaption = "After Flip"

            ' Same three-picture layout as Flip Patterns: uncaptioned toolbar, normal width, then
            ' bold width deferred.
            Case "Line Width"
                InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
                sImageName = sPrintImagePath & "PrintLineWidthToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintLineWidthNormal.png"
                sCaption = "Print Line Width - Normal"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintLineWidthBold.png"
                sCaption = "Print Line Width - Bold"

            ' One row and one deferred picture.
            Case "Middle Mouse Button"
                InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
                sImageName = sPrintImagePath & "MiddleMouse.png"
                sCaption = "Middle Mouse Button"

            ' One row and one deferred picture of the right-click menu.
            Case "Pop Up Menu"
                InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
                sImageName = sPrintImagePath & "PrintPopUp.png"
                sCaption = "Right Mouse Button Pop Up Menu"

            ' Two labels share this page. A description, three bullets and five notes come first.
            ' Then come five pictures: four placed inside the branch and the file menu picture
            ' deferred.
            Case "Registration Marks", "Print Registration Marks"
                InsertHelpRow("Registration marks are placed on all four corners of each page to provide a method for accurately taping the pages together.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Patterns will print with 1/4 pie-shaped registration marks in each corner. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
                InsertHelpNoteHTML("Select the default registration mark style on the System Settings screen.", sBodyText)
                InsertHelpNoteHTML("Set toggle for on/off the page numbering and registration marks on the System Settings screen.", sBodyText)
                InsertHelpNoteHTML("Set a program alert on the System Settings screen to tell you when page number and registration marks have been turned off.", sBodyText)
                InsertHelpNoteHTML("Registration Marks/Page Numbers can be toggled on and off on the Pattern Editor and Yardage Calculator File menus.", sBodyText)

                sImageName = sPrintImagePath & "PrintMarks.png"
                sCaption = "Registration Marks"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintPieMarks.png"
                sCaption = "Pie Registration Marks"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintMarksSettings.png"
                sCaption = "Registration Marks on System Settings"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintMarksAlert.png"
                sCaption = "Registration Marks Alert"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintMarksPEFileMenu.png"
                sCaption = "Registration Marks on File Menu"


            ' No description row; three bullets, then two pictures, the first captioned with the
            ' label and placed inside the branch.
            Case "Print Button"
                'Create bullet list part of row
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button to send the patterns to your printer or PDF driver.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, " Press Yes to print the patterns.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sPrintImagePath & "PrintButton.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintStart.png"
                sCaption = "Start Printing"

            ' Two labels share this page. A row, three bullets and four notes precede five
            ' pictures, the last of which is deferred.
            Case "Print Numbering", "Page Numbering"
                InsertHelpRow("Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Arrange the pages in the order of the row and column numbers.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page to match the registration marks in each corner.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
                InsertHelpNoteHTML("Set toggle for on/off the page numbers and registration marks on the System Settings screen.", sBodyText)
                InsertHelpNoteHTML("Set a program alert on the System Settings screen to tell you when page numbering and registration marks have been turned off.", sBodyText)
                InsertHelpNoteHTML("Registration Marks/Page Numbers can be toggled on and off on the Pattern Editor and Yardage Calculator File menus.", sBodyText)

                sImageName = sPrintImagePath & "PrinterNumbers.png"
                sCaption = "Row and Column and Page Numbering"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PageLayout.png"
                sCaption = "Page Layout"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "SystemSettings.png"
                sCaption = "Page Numbering on System Settings"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintMarksAlert.png"
                sCaption = "Registration Marks Alert"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintMarksToggle.png"
                sCaption = "Registration Marks on File Menu"

            ' A row, three bullets and four notes, then six pictures. One of them, the toolbar
            ' strip, has an empty caption. Five are placed inside the branch and the custom paper
            ' picture is deferred.
            Case "Printer Setup"
                InsertHelpRow("When you first press Print Patterns, the properties screen for your current printer driver will appear.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the printer name, paper size, paper orientation, and all other printer settings.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once on the print screen, you can return to the Printer Properties screen by pressing the Print Setup button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select a PDF driver on the Print Properties screen to create a PDF file of the patterns.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("If you are installing the printer or plotter driver for the first time, it is helpful to print the test page during the driver installation process.  If your printer or plotter does not work in Windows, it will not work in Cameo.  Printer functions are solely determined by your printer’s device driver.  For example, if your driver does not have a Custom Paper Size option, we cannot provide one.", sBodyText)
                InsertHelpNoteHTML("Be certain your printer name can be selected in the first drop down box in the Print Setup screen.  If not, you will need to install the proper driver through the Windows/Add Printer icon.", sBodyText)
                InsertHelpNoteHTML("The Print Setup screens for your printer driver may look different than those pictured here.  Print Setup screens and properties will vary with your version of Windows. Your printer manual and manufacturer can guide you further.", sBodyText)
                InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.  If you are unfamiliar with printing to PDF, review the article on the Articles tab on the Home screen.", sBodyText)

                sImageName = sPrintImagePath & "PrintSetupScreen.png"
                sCaption = "Printer Properties Screen"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintSetupLegal.png"
                sCaption = "Printer Properties"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintPDFDriver.png"
                sCaption = "PDF Printer Driver Selection"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintSetupToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintSetupButton.png"
                sCaption = "Print Setup Button on Print Screen"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintMakeCustomPaper.png"
                sCaption = "Create Custom Paper Sizes"

            ' Three-picture layout: uncaptioned toolbar, before, then after deferred.
            Case "Rotate Patterns"
                InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
                sImageName = sPrintImagePath & "PrintRotateToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintRotateBefore.png"
                sCaption = "Rotate Patterns Before"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintRotateAfter.png"
                sCaption = "Rotate Patterns After"

            ' Same three-picture layout as Rotate Patterns, showing full scale and then quarter
            ' scale.
            Case "Scale Patterns"
                InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
                sImageName = sPrintImagePath & "PrintScaleToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintScaleBefore.png"
                sCaption = "Print Scale - Full Scale"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintScaleAfter.png"
                sCaption = "Print Scale - Quarter Scale"

            ' Two labels share this page: one row, an uncaptioned toolbar picture placed inside
            ' the branch, and the deferred selection picture.
            Case "Select Patterns", "Save Paper"
                InsertHelpRow("To move patterns around on the Print screen to save paper, click on a pattern to select it.  It will turn red when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
                sImageName = sPrintImagePath & "PrintSelectPatternToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintSelectPattern.png"
                sCaption = "Select Patterns"

            ' Same two-picture layout as Select Patterns, with the page selection pictures.
            Case "Select Pages"

                InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
                sImageName = sPrintImagePath & "PrintSelectPageToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintSelectPage.png"
                sCaption = "Select Pages"

            ' One row and two notes, then the uncaptioned toolbar, the before picture and the
            ' deferred after picture.
            Case "Update Preview"

                InsertHelpRow("Update Preview will remove rows or columns of blank pages.", sBodyText)
                InsertHelpNoteHTML("Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
                InsertHelpNoteHTML("If there are blank pages OUTSIDE of the patterns, use Select Page to select only those pages needed to complete all patterns.", sBodyText)
                sImageName = sPrintImagePath & "PrintUpdatePreviewToolbar.png"
                sCaption = ""
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintUpdatePreviewBefore.png"
                sCaption = "Layout Before Update Preview"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "PrintUpdatePreviewAfter.png"
                sCaption = "Layout After Update Preview"

            ' Three rows and a note, then two pictures from the print folder; the second is
            ' deferred.
            Case "Reprint Patterns (RP)"
                InsertHelpRow("The Print screen automatically saves the layout of your patterns as seen on the Print screen each time you close the Print screen.", sBodyText)
                InsertHelpRow("Reprint Patterns allows you to recall a style that has been previously printed and reprint it.", sBodyText)
                InsertHelpRow("You can choose to print one or all patterns. ", sBodyText)
                InsertHelpNoteHTML("If settings for the printer you originally selected have changed since saving the selected print layout OR you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.", sBodyText)

                sImageName = sPrintImagePath & "reprintpefilemenu.png"
                sCaption = "Reprint on File Menu"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sPrintImagePath & "ReprintStyle.png"
                sCaption = "Reprint Patterns"

            ' No description row: four steps, then a note with a worked entry example, and the
            ' deferred picture after the note.
            Case "Rectangle (RE)"
                sImageName = sImagePath & "rectangles.png"
                sCaption = sHelpItem

                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Rectangle (RE) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the first corner of the rectangle.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse up and to the right.  A rubberbanding rectangle will appear to guide you in placing the opposite corner.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to place the opposite corner of the rectangle.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("You can enter the diagonal distance from the first point to the opposite diagonal corner or enter the width (first) and height (second) for the rectangle.  Example: 5,8 will create a rectangle that is 5 units (ins or cms) wide and 8 units (ins or cms) high.", sBodyText)

            ' One description row and a two-step list before the deferred picture.
            Case "Quick Change (QC)"
                sImageName = sImagePath & "quickchange.png"
                sCaption = sHelpItem

                InsertHelpRow("Quick Change (QC) changes the color, width, style and type object properties of the selected objects to the current object settings.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the desired objects.", sBodyText)
                AppendNumberedListItemHTML("Choose Quick Change (QC) from the Objects menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' One description row and a single-item numbered list, then the deferred picture.
            Case "Reset Docker Location"
                sImageName = sImagePath & "resetdockerlocation.png"
                sCaption = sHelpItem

                InsertHelpRow("Sometimes the pop up docker screen can get moved to a location off the screen.  Reset Docker Location resets the docker pop up screen to its original default location.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Reset Docker Location from the Utilities menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Same single-step layout as Reset Docker Location, with its own picture.
            Case "Reset Object Defaults (RF)"
                sImageName = sImagePath & "resetobjectdefaults.png"
                sCaption = sHelpItem

                InsertHelpRow("Reset Object Defaults resets the program defaults for color, width, style, and type if Match Object (MO) has changed the defaults.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To change the object color, width, style, and type back to the original settings, choose Reset Object Defaults (RF) from the Objects menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Five steps after the description; the description points to the two precision rotate
            ' topics that follow.
            Case "Rotate (RO)"
                sImageName = sImagePath & "rotate.png"
                sCaption = sHelpItem

                InsertHelpRow("Rotate (RO) provides a free hand method for rotating.  For precision rotation, choose Rotate by Angle (RA) or Rotate by Units (RU).", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to rotate.", sBodyText)
                AppendNumberedListItemHTML("Choose Rotate (RO) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the pivot point.", sBodyText)
                AppendNumberedListItemHTML("Move the mouse to rotate the objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK to place the objects in the desired location.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Five steps; one step states the sign rule for the angle. The picture is deferred.
            Case "Rotate by Angle (RA)"
                sImageName = sImagePath & "rotatebyangle.png"
                sCaption = sHelpItem

                InsertHelpRow("Rotate by Angle (RA) rotates selected objects around a pivot point. The angle of rotation is defined by entering the degrees to rotate.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to rotate.", sBodyText)
                AppendNumberedListItemHTML("Choose the Rotate by Angle (RA) command from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to set the pivot point. The Rotate by Angle box will appear.", sBodyText)
                AppendNumberedListItemHTML("Set the rotation angle to the desired degrees. A positive number will rotate COUNTER clockwise and a negative number will rotate CLOCKWISE.", sBodyText)
                AppendNumberedListItemHTML("Press Apply and the objects will rotate.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Six steps after the description, then the deferred picture.
            Case "Rotate by Units (RU)"
                sImageName = sImagePath & "rotatebyunits.png"
                sCaption = sHelpItem

                InsertHelpRow("Rotate by Units (RU) rotates selected objects around a pivot point. The angle of rotation is defined by entering the distance to rotate in the default working units (inches or centimeters). The objects will rotate on the pivot point of a defined line.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to rotate and choose Rotate by Units (RU) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to set the pivot point.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to select a point as the other end of the rotation’s axis line. The Rotate by Units box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired distance to rotate.", sBodyText)
                AppendNumberedListItemHTML("Set the rotation direction for the objects to CLOCKWISE or COUNTER clockwise.", sBodyText)
                AppendNumberedListItemHTML("Press Apply and the objects will rotate.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' A row, four steps and a note pointing to another help topic, with the deferred
            ' picture after the note.
            Case "Save File As (FA)"
                sImageName = sImagePath & "savefileas.png"
                sCaption = sHelpItem

                InsertHelpRow("Save As (FA) saves the current drawing under a new file name and renames the current drawing to that name.  Save (CTRL S) saves the current drawing to the current name.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Save As (FA) command from the File menu.  A dialog box appears with a list of existing drawings displayed in the current path.", sBodyText)
                AppendNumberedListItemHTML("Browse to the desired location to save the file.", sBodyText)
                AppendNumberedListItemHTML("Select the file type - PatternMaster file (.las) or raster image file (.png).  Please note that files saved as raster files cannot be edited in the Pattern Editor.  Raster files can be edited in programs such as Paint.", sBodyText)
                AppendNumberedListItemHTML("Type a file name in the File Name box and press Save.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("See the Help topic on File Formats for more details.", sBodyText)

            ' One row and two pictures captioned with the label; the first is placed inside the
            ' branch, the second deferred.
            Case "Save File (Ctrl S)"
                InsertHelpRow("Save (CTRL S) saves the current drawing to the current name overwriting the existing file.", sBodyText)
                sImageName = sImagePath & "savefile.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "savefile2.png"
                sCaption = sHelpItem

            ' One row and the deferred picture; no list.
            Case "Save to PNG"
                sImageName = sImagePath & "savefilepng.png"
                sCaption = sHelpItem

                InsertHelpRow("Save to PNG saves the current drawing to a raster image file in the PNG format.  PNG files can be opened and edited in image programs such as Windows Paint.", sBodyText)

            ' Four steps after the description; the last step gives a worked shrink example. The
            ' picture is deferred.
            Case "Scale (SZ)"
                sImageName = sImagePath & "scale.png"
                sCaption = sHelpItem

                InsertHelpRow("Scale (SZ) changes the height or width (or both) of selected objects by the percentages entered.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to scale and choose the Scale (SZ) command from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the horizontal (width) percentage and vertical (height) percentage as desired.  Choose Shrink or Grow and select to scale proportionally, as desired.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to scale the objects.", sBodyText)
                AppendNumberedListItemHTML("For instance, to shrink objects 5% in both directions, enter 5 for the horizontal and vertical directions and choose Shrink.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Two labels share this page and its scissors picture; the caption follows whichever
            ' label was passed.
            Case "Break (BR)", "Scissors (BR)"
                sImageName = sImagePath & "scissors.png"
                sCaption = sHelpItem

                InsertHelpRow("Scissors (BR) breaks one object into two objects.  The Scissors (BR) tool only works on lines and arcs.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Locate a point on the object where the break is to occur if there is not a construction point at the desired location.", sBodyText)
                AppendNumberedListItemHTML("Choose the Scissors (BR) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to be cut.", sBodyText)
                AppendNumberedListItemHTML("SNAP twice to the point placed on the object to cut it at that point.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Four steps and a closing note, then the deferred picture.
            Case "Segment (SG)"
                sImageName = sImagePath & "segment.png"
                sCaption = sHelpItem

                InsertHelpRow("Segment (SG) can be used to break a line or arc into two or more lines or arcs.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the line or arc to segment.", sBodyText)
                AppendNumberedListItemHTML("Choose the Segment (SG) command from the Tools menu. The Segment Objects box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the number of segments to create.", sBodyText)
                AppendNumberedListItemHTML("Press the Apply button.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML(" Segment can be used prior to launching the Slash/Spread or Slash/Pivot tools for repeat slashing. To see the breaks, turn Construction Points (CP) on in the Utilities menu.", sBodyText)

            ' Three labels share one selection page, so the caption shows whichever label was
            ' passed. The closing note comes after five bullets.
            Case "Selecting Objects", "Color Select (CS)", "Type Selection Filter (TF)"
                sImageName = sImagePath & "selectwindow.png"
                sCaption = sHelpItem

                InsertHelpRow("To edit objects, they must first be selected.  Selecting the correct objects is critical to obtaining the desired results. Selection commands are found on the Select menu.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Selection Arrow is the default mode for the Pattern Editor.  Select objects one at a time by CLICKING on them with the LEFT mouse button or several at once by dragging a selection window around a group of objects.  When the objects are selected, they will change to the color RED.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select All (SA) selects all visible objects in the drawing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select Crossing (SC) selects all visible objects inside or touching a user-drawn rectangle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Color Select (CS) selects all objects that are the same color as the first selected object.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select Objects by Type (BF) selects all objects (lines, arcs, etc.) that match the types checked on the Select Objects docker.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                InsertHelpNoteHTML("It is sometimes easier to select a larger set of objects and then deselect unwanted objects than it is to avoid selecting unwanted objects in the first place.   Use the Shift key and click with the left mouse button to build selection sets. To deselect objects, hold down the Shift key and click on the object with the Left mouse button.", sBodyText)

            ' One row and four bullets, then the deferred picture.
            Case "Select Objects by Type (BF)"
                sImageName = sImagePath & "selectobjects.png"
                sCaption = sHelpItem

                InsertHelpRow("Select Objects builds a selection set of objects (lines, arcs, etc.) chosen on the Select Objects docker.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To select specific types of objects, choose Select Objects by Type (BF) from the Select menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Check the boxes next to the types of objects to select and press Apply.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The objects will be selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To clear the selections, press the Reset button.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Uses the same Shift key picture that ends the Keys topic, captioned with this label.
            Case "Select - Shift Key"
                sImageName = sImagePath & "shiftkey.png"
                sCaption = sHelpItem

                InsertHelpRow("The <strong>SHIFT </strong>key can be used to build selection sets.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the SHift key down and CLICK on an object one at a time to SELECT or DESELECT it. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects will turn <span class=""txt-dkred txt-lg""><strong>RED </strong></span>as they become selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects MUST BE SELECTED before they can be edited.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' A bullet list whose items begin with labeled spans is followed by a separate
            ' three-step numbered list. The deferred picture comes after both.
            Case "Selection Filter (SF)"
                sImageName = sImagePath & "selectionfilter.png"
                sCaption = sHelpItem

                InsertHelpRow("Selection Filter (SF) allows you to specify properties to use when selecting objects.  You can select objects based on their kind, type, style, and width.  The filter quickly selects objects in a complex drawing.  For example, you could select all circles specified as cut outs.  ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Object:</span> Selects the kind Of Object For the selection criteria.  Includes arc, circle, line, point, symbol, And text.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Type:</span> Sets the object type as the selection criteria.  Includes sew lines, cut lines, internal lines, cut outs, drill holes, grainlines, grade lines, stripe lines, plaid lines, foldlines, mirror lines, and notches.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Style:</span> Sets the line style as the selection criteria.  Includes solid, dashed, etc.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Width:</span> Sets the line width as the selection criteria.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Selection Filter (SF) from the Select menu.", sBodyText)
                AppendNumberedListItemHTML("To select objects, set the desired criteria and press the Select button.  All object matching the criteria set, will be highlighted in RED.", sBodyText)
                AppendNumberedListItemHTML("To reset the selection criteria, press Reset.  The Selection Filter will automatically be reset when the docker is closed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Two rows and four bullets with labeled spans, then three pictures; the regular
            ' tooltips picture is deferred.
            Case "Settings"
                InsertHelpRow("The PatternMaster Settings Scren provides access to global Pattern Editor settings.  Choose Settings on the PatternMaster Home screen.", sBodyText)
                InsertHelpRow("The following settings can be made for the Pattern Editor.  Please note that these settings can be changed at any time.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Print Settings:</span> determines the settings used for printing patterns  See the section on Printing for further details of on each setting.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Text Settings:</span> settings for text added to patterns using the Pattern Editor Text Editor.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Always Ungroup on Open:</span> When checked, the patterns will always ungroup when you open a file in the Pattern Editor.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Always Show Super Tooltips:</span> When checked, super tooltips will be displayed when hovering over toolbar buttons on the Pattern Editor screen.  If Show Super Tooltips is unchecked, regular tooltips will be displayed when hovering over each toolbar button.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "pesettings.png"
                sCaption = "Pattern Editor Settings"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "supertooltips.png"
                sCaption = "Super Tooltips"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "tooltips.png"
                sCaption = "Regular Tooltips"

            ' Two description rows, seven steps and a closing note, with the deferred picture
            ' after the note.
            Case "Slash/Pivot (SV)"
                sImageName = sImagePath & "slashpivot.png"
                sCaption = sHelpItem

                InsertHelpRow("Slash/Pivot (SV) is used to create styles where a section of a pattern is rotated around a pivot point, such as for an A-line skirt. This tool assumes that the slash lines have been drawn prior to launching the tool.", sBodyText)
                InsertHelpRow("Draw the slash line using Snap Midpoint (SM) or Snap Object (SO) to attach the new line to existing lines or use the Intersect (IN) command to trim or extend the slash line.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Slash/Pivot (SV) command from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point that will be used as the pivot point.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the pivot line. The Select Objects box appears.", sBodyText)
                AppendNumberedListItemHTML("Select the objects to pivot and press the Ok button. The Slash/Pivot box appears.", sBodyText)
                AppendNumberedListItemHTML("Enter the amount to pivot.", sBodyText)
                AppendNumberedListItemHTML("Choose the direction to pivot the selected objects. Use the option buttons to select CLOCKWISE or COUNTER clockwise.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to pivot the selected objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("Objects will fail to break if the slash line does not directly touch the objects to be ""slashed"". Objects can also be broken with the Scissors (BR) or Segment (SG) commands prior to entering the Slash/Pivot process to ensure the correct lines will pivot.", sBodyText)

            ' Same layout as Slash/Pivot: two rows, six steps, note, deferred picture.
            Case "Slash/Spread (SS)"
                sImageName = sImagePath & "slashspread.png"
                sCaption = sHelpItem

                InsertHelpRow("Slash/Spread (SS) aids in the creation of yokes, gathered skirts, and pleats. This tool assumes that the slash lines have been drawn prior to launching the tool.", sBodyText)
                InsertHelpRow("Draw the slash line using Snap Midpoint (SM) or Snap Object (SO) to attach the new line to existing lines or use the Intersect (IN) command to trim or extend the slash line.", sBodyText)
                'Create numbered list part of row
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Slash/Spread (SS) command from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the slash line. The Select Objects box will appear.", sBodyText)
                AppendNumberedListItemHTML("Select the objects to move and press the Apply button. The Slash/Spread box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the amount to spread.", sBodyText)
                AppendNumberedListItemHTML("Choose the direction to move the selected objects. Use the option buttons to select up, down, right, or left.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to spread the selected objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("Objects will fail to break if the slash line does not directly touch the objects to be ""slashed"". If objects fail to break, use the Scissors (BR) command in the Tools menu to break the objects. Objects can also be broken with the Scissors (BR) or Segment (SG) commands prior to entering the Slash/Spread process to ensure that the correct lines will spread.", sBodyText)

            ' Shares both pictures with the Clicking topic but uses different captions. The final
            ' picture is deferred with an empty caption, so it gets no caption row.
            Case "Snapping"
                InsertHelpRow("There is one concept essential to the successful use of the Pattern Editor:  Clicking and Snapping.  Some commands require clicking on an object or anywhere inside the drawing screen and other commands require snapping to an existing point on the screen.  It is critical that these instructions be followed every time.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Snapping is indicated when an exact location or point is required to execute the command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To SNAP, move the cursor near the object or point and press down on the RIGHT mouse button and then let up the RIGHT mouse button.  The right mouse button has been programmed with the Snap to Nearest Point command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for instructions on when to Click and when to Snap.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "clicksnap2.png"
                sCaption = "SNAP with RIGHT mouse button"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "clicksnap.png"
                ' Left empty on purpose for the deferred picture, so PlaceHelpImageBelow skips its
                ' caption row.
                sCaption = ""

            ' One row and five steps, then the deferred picture.
            Case "Specification (SK)"
                sImageName = sImagePath & "specification.png"
                sCaption = sHelpItem

                InsertHelpRow("Specification (SK) is used to measure and add dimensions to objects.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Specification (SK) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to one end point of the object and SNAP to the other end point of the object.", sBodyText)
                AppendNumberedListItemHTML("Change the measurement text, if desired.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired text height.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to add the specification.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Six steps after the description; one step refers back to step 2 by number, so
            ' reordering items changes the meaning.
            Case "Square Line (SQ)"
                sImageName = sImagePath & "squareline.png"
                sCaption = sHelpItem

                InsertHelpRow("Square Line (SQ) draws a line perpendicular to an existing line or arc at the end point selected.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the line or arc to square.", sBodyText)
                AppendNumberedListItemHTML("Choose Square Line (SQ) from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end point of the line from which to square the new line. The Square Line box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the length of the squared line from the point selected in step 2.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to draw the squared line.", sBodyText)
                AppendNumberedListItemHTML("Press Flip to change the direction of the squared line.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' The description names the menu command; four steps follow, then the deferred
            ' picture.
            Case "Tape Measure (TM)"
                sImageName = sImagePath & "measure3.png"
                sCaption = sHelpItem

                InsertHelpRow("Choose Tape Measure (TM) from the Measure menu.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select one or more objects and press the 1 button. Hold the Shift Key down to select multiple objects.", sBodyText)
                AppendNumberedListItemHTML("Lengths of each object will be added together and the total displayed next to the 1 button.", sBodyText)
                AppendNumberedListItemHTML("Select another set of objects and press the 2 button. The total length will be displayed.", sBodyText)
                AppendNumberedListItemHTML("Use the add, subtract, multiply, and divide buttons as desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Seven steps after the description, then the deferred picture.
            Case "Text (TE)"
                sImageName = sImagePath & "text.png"
                sCaption = sHelpItem

                InsertHelpRow("Text (TE) is used to add labels or notes to a drawing.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Text (TE) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place a starting point for the text and the Text Editor appears.", sBodyText)
                AppendNumberedListItemHTML("Set the font, text height, rotation and color as desired and type the text.  To create multiple lines of text, press the Enter key at the end of each line and press Apply to place the text.", sBodyText)
                AppendNumberedListItemHTML("To change text already placed, select the text and choose the Text (TE) command.  The text will appear in the Text Editor.", sBodyText)
                AppendNumberedListItemHTML("To import text from a Notepad text file, press the Import button.  Browse to the desired text file to open it.", sBodyText)
                AppendNumberedListItemHTML("To paste text from the Windows clipboard, place the cursor in the text box and press the Paste button", sBodyText)
                AppendNumberedListItemHTML("Check the box to set the current text properties as the default text properties, if desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' Two labels share this page. Three rows and a note come before the list, and then
            ' three pictures, the last one deferred.
            Case "Trace Mode (TR)", "Tracing Patterns"
                InsertHelpRow("Trace Mode (TM) toggles tracing mode on and off.", sBodyText)
                InsertHelpRow("<strong>Trace Mode - ON</strong> locks the image so that it cannot be moved during tracing.", sBodyText)
                InsertHelpRow("<strong>Trace Mode - ON</strong> sets the object color to deep pink and the object width to 3 to make it easier to see lines and arcs as you are tracing patterns.", sBodyText)
                InsertHelpNoteHTML("For multi-sizes patterns, change the line color, as desired, in the Color box on the bottom bar.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Open the PNG, BMP, or JPG file to trace.", sBodyText)
                AppendNumberedListItemHTML("Choose Trace Mode (TM) from the Utilities menu to turn on Trace Mode.", sBodyText)
                AppendNumberedListItemHTML("Trace the image as desired.", sBodyText)
                AppendNumberedListItemHTML("Choose Trace Mode (TM) from the Utilities menu to turn Trace Mode off.", sBodyText)
                AppendNumberedListItemHTML("Choose to delete the image that was traced, if desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImageName = sImagePath & "tracemode1.png"
                sCaption = "Object Settings"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "tracemode2.png"
                sCaption = "Tracing Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "tracemode3.png"
                sCaption = "Traced Multi-Sized Pattern"

            ' One row and the deferred picture.
            Case "Touch Screen Mode"
                sImageName = sImagePath & "touchscreenmode.png"
                sCaption = sHelpItem

                InsertHelpRow("Touch Screen Mode tells the program that you are using a device with a touch screen.  Additional buttons will be available for devices with touch screens.", sBodyText)

            ' Reuses the Control key picture shown in Keys and Ortho Mode, captioned with this
            ' label.
            Case "Trap Angle"
                sImageName = sImagePath & "controlkey.png"
                sCaption = sHelpItem

                InsertHelpRow("The trap angle is a built in function to aid in drawing exactly horizontal or exactly vertical lines (also known as Ortho Mode).  ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also hold the Control key down to constrain the cursor to Ortho Mode.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' The note sits between the description and the steps. One step refers to step 2 by
            ' number.
            Case "True Dart (TD)"
                sImageName = sImagePath & "truedart.png"
                sCaption = sHelpItem

                InsertHelpRow("True Dart (TD) is used to close off the open end of a dart.", sBodyText)
                InsertHelpNoteHTML("Dart ends MUST be closed before using the Move Dart Point command.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose True Dart (TD) from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the line the dart will fold into. If the dart is a vertical dart (i.e. waistline or shoulder), click on the line closest to the center of the pattern. If the dart is a horizontal dart (i.e. elbow, center, or side), click on the line closest to the bottom of the pattern.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the dart leg attached to the line clicked on in step 2.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the dart point.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end point of the other dart leg.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' A second description row follows the numbered list, so the deferred picture comes
            ' after that closing row.
            Case "True Pleat (TP)"
                sImageName = sImagePath & "truepleat.png"
                sCaption = sHelpItem

                InsertHelpRow("True Pleat  is used to close off the open end of a pleat correctly.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose True Pleats (TP) from the Design menu.  ", sBodyText)
                AppendNumberedListItemHTML("CLICK on the line the pleat will fold into.  If the pleat is a vertical (i.e. waistline or shoulder), click on the line closest to the center of the pattern.  If the pleat is a horizontal  (i.e. elbow), click on the line closest to the bottom of the pattern.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the pleat leg attached to the line chosen in Step 2.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the pleat leg.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first end of the second pleat leg.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the second pleat leg.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpRow("The open end of the pleat will be closed correctly and ready for seam allowance placement.", sBodyText)

            ' Reuses the grouping picture from the Group topic, captioned with this label.
            Case "Ungroup (Ctrl U)"
                sImageName = sImagePath & "groupobjects.png"
                sCaption = sHelpItem

                InsertHelpRow("UnGroup Objects (CTRL U) is used to break apart patterns that have been grouped so they can be edited.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the grouped objects to be ungrouped.", sBodyText)
                AppendNumberedListItemHTML("Choose UnGroup Objects (CTRL U) from the Objects menu.", sBodyText)
                AppendNumberedListItemHTML("The objects will be ungrouped and ready for editing.", sBodyText)
                AppendNumberedListItemHTML("If the Construction Points are on and grouped objects are ungrouped, you will now see the Construction Points.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' A row, two steps and a note, then two pictures; the second, captioned with the
            ' label, is deferred.
            Case "Ungroup Override"
                InsertHelpRow("If you created a symbol and chose Set NOT Explodable when saving the symbol, it will not be ungrouped when the Ungroup (CTRL-U) command is executed.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To override the Set NOT Explodable function, choose Ungroup Objects Override in the Objects menu.  ", sBodyText)
                AppendNumberedListItemHTML("It will ungroup all grouped objects. ", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("This command CANNOT be undone.  See Saving Symbols.", sBodyText)

                sImageName = sImagePath & "savesymbol1.png"
                sCaption = "Set Not Expldable"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "ungroupoverride.png"
                sCaption = sHelpItem

            ' One row and three bullets, then the deferred picture.
            Case "Undo (Ctrl Z)"
                sImageName = sImagePath & "undo.png"
                sCaption = sHelpItem

                InsertHelpRow("Undo reverses the last drawing or editing operation performed by a tool. ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reverse the last operation performed, press the Undo button on the top toolbar or choose Undo (Ctrl Z) from the Tools menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The last operation is undone; a drawn object will disappear, an erased object will reappear, etc.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Used repeatedly, it will continue to reverse operations in the opposite order drawn until the last save operation.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' One row and six bullets, then the menu picture placed inside the branch and the
            ' zooms picture deferred.
            Case "Zooms"
                InsertHelpRow("Zooms provide the ability to view the entire drawing at its maximum magnification or some smaller portion of the drawing.  This allows precise editing.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All (ZA) makes the entire drawing appear on the screen at its largest magnification.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window (ZW) allows you to drag a window around an area to magnify its contents.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom In (ZI) enlarges the image size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Out (ZO) reduces the image size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Previous (ZP) returns to the previous zoom.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Selected (ZS) zooms selected objects to their largest magnification.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "zoomsmenu.png"
                sCaption = "Zooms Menu"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "zooms.png"
                sCaption = sHelpItem

            ' Fallback for any label that matched nothing, including an empty one. It writes a
            ' prompt and picks a picture from the IndexHelp folder. The caption keeps the empty
            ' value set at the start of the method, so that picture gets no caption row.
            Case Else
                InsertCenteredLineHTML("Please select a help item from the list on the left.", sBodyText)
                sImageName = gsSystemPath & "\Help\Images\IndexHelp\FinallyItFits.png"

        End Select

        ' Places the one picture each branch left pending. A path assigned here is still dropped
        ' without any output inside PlaceHelpImageBelow when no file exists at it.
        If sImageName <> String.Empty Then PlaceHelpImageBelow(sImageName, sCaption)

    End Sub

#End Region

    ''' <summary>
    ''' Builds the fixed print-screen help page and overwrites the file named by gsPrintHelpHTML. It
    ''' follows the same reset, frame, content and close order as GeneratePEHelpHTML, but without a
    ''' logo or topic lookup. Each section is a subheading, one row and one or more pictures added
    ''' through PlacePrintHelpImageBelow. That helper also writes the divider under each picture, so
    ''' the sections need no separate divider calls.
    ''' </summary>
    Friend Sub GeneratePrintScreenHelpHTML()

        ' The local hides the module field of the same name and points at the PrintScreen folder.
        ' It is rebuilt on each call, so unlike the module fields it sees the current value of
        ' gsSystemPath.
        Dim sImagePath As String = gsSystemPath & "\Help\Images\PrintScreen\"

        ' One holder reused for every picture in turn; each value is consumed by the placement
        ' call that follows it.
        Dim sImage As String

        ' Clears whatever page the module field still holds, including a topic page built by
        ' GeneratePEHelpHTML.
        sBodyText = String.Empty
        ' The stylesheet literal is the same text as sCSSFile, so both pages use one stylesheet
        ' only while the two are kept equal.
        InsertHTMLHeadHTML("PatternMaster Print Help", "css\help.css", sBodyText)
        InsertTableHeadingHTML("PatternMaster Print Help", gsBlueDivider, sColSpan, sBodyText)

        InsertHelpH2("Scale", sBodyText)
        InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
        ' A missing file is skipped without output, so the section keeps its heading and text and
        ' just loses that picture and its divider.
        sImage = sImagePath & "PrintScale.png"
        PlacePrintHelpImageBelow(sImage)

        sImage = sImagePath & "PrintScaleDropDown.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Rotate Patterns", sBodyText)
        InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
        sImage = sImagePath & "PrintRotate.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Flip Patterns", sBodyText)
        InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
        sImage = sImagePath & "PrintFlip.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("All to Black", sBodyText)
        InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
        sImage = sImagePath & "PrintAlltoBlack.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Line Width", sBodyText)
        InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
        sImage = sImagePath & "PrintLineWidth.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintLineWidthDropDown.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Select Pattern", sBodyText)
        ' The row text includes a span with a stylesheet class, so this row is HTML and relies on
        ' that class being defined.
        InsertHelpRow("Click on a pattern to select it.  It will turn <span class=""textRed"">RED</span> when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
        sImage = sImagePath & "PrintSelectPattern.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintSelectPattern1.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintSelectPageDropdown.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Select Page", sBodyText)
        InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
        sImage = sImagePath & "PrintSelectPage.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintSelectPage1.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Set Up", sBodyText)
        InsertHelpRow("The Print Setup button launches the properties screen for your printer driver. On the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.", sBodyText)
        sImage = sImagePath & "PrintSetup.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintSetup1.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Update Preview", sBodyText)
        ' Like the Select Pattern row, this text embeds a styled span for emphasis.
        InsertHelpRow("The update preview button will remove rows or columns of blank pages.  <span class=""textRedBold"">UPDATE PREVIEW</span> will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
        sImage = sImagePath & "PrintUpdatePreview.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintUpdatePreviewBefore.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintUpdatePreviewAfter.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Print Patterns", sBodyText)
        InsertHelpRow("Press the Print button to send the patterns to your printer or PDF driver.  The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.  Press Yes to print the patterns.", sBodyText)
        sImage = sImagePath & "PrintButton.png"
        PlacePrintHelpImageBelow(sImage)
        sImage = sImagePath & "PrintStart.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Pop Up Menu", sBodyText)
        InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
        sImage = sImagePath & "PrintPopUp.png"
        PlacePrintHelpImageBelow(sImage)

        InsertHelpH2("Middle Mouse Button", sBodyText)
        InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
        sImage = sImagePath & "PrintMiddleMouse.png"
        PlacePrintHelpImageBelow(sImage)

        ' Same closing order as the topic page: table end, gray footer, document end, and only
        ' then the write.
        EndHTMLTableHTML(sBodyText)
        InsertHelpFooterHTML(sBodyText, gsGrayDivider)
        EndHTMLDoc(sBodyText)

        ' False truncates the existing print help file, so each call fully replaces it; the Using
        ' block closes the writer even on failure.
        Using sw As New IO.StreamWriter(gsPrintHelpHTML, False)
            sw.WriteLine(sBodyText)
        End Using

    End Sub

    ''' <summary>
    ''' Appends a picture to the module field sBodyText as up to three table rows. The first is a
    ''' green divider, the second the picture sized to at most 700 pixels wide, and the third a
    ''' caption row when sCaption is not empty. When the file does not exist it adds nothing at all,
    ''' not even the divider. It works on the module field, so it only extends a page that is being
    ''' built in sBodyText.
    ''' </summary>
    Friend Sub PlaceHelpImageBelow(sImageName As String, sCaption As String)

        ' The existence check keeps ReadAllBytes from throwing for a missing path. A file that
        ' exists but holds no readable image still makes the Bitmap constructor throw, and nothing
        ' in this method catches that.
        If IO.File.Exists(sImageName) = False Then Exit Sub

        Dim iWidth As Integer
        Dim iHeight As Integer
        ' A factor of 1 means no resizing; it only changes for pictures wider than the limit.
        Dim dScale As Double = 1

        ' Reading the bytes into memory first means the picture file is not held open by the
        ' Bitmap. The Bitmap is used only to learn the pixel width and height.
        Dim bm As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

        ' The divider row goes before the picture, so consecutive pictures are each introduced by
        ' their own divider.
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
        sBodyText = sBodyText & gsGreenDivider & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        iWidth = bm.Width
        iHeight = bm.Height
        ' Disposed as soon as the size is known, since the page only needs the dimensions and the
        ' browser loads the file itself.
        bm.Dispose()
        ' The expression reduces to iWidth divided by 700, so any wider picture ends up exactly
        ' 700 wide and its height shrinks by the same factor. For example, 1400 by 900 gives a
        ' factor of 2 and a 700 by 450 box. Pictures 700 wide or narrower keep a factor of 1 and
        ' are never enlarged.
        If iWidth > 700 Then dScale = (iWidth - 700) / 700 + 1
        ' Assigning a Double result back to an Integer rounds to the nearest whole number, with
        ' ties to even, instead of truncating. For example, 1000 by 333 gives a factor of about
        ' 1.4286, and the height 233.1 is stored as 233.
        iWidth /= dScale
        iHeight /= dScale
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
        ' The local file path goes into src as it is, with an empty alt text. A double quote
        ' inside the path would end the attribute early. The width and height attributes make the
        ' browser draw the picture at the computed size.
        sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(iWidth) & """ height=""" & CInt(iHeight) & """ /></div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' An empty caption, as used for toolbar strips and the fallback picture, skips the whole
        ' row, so the picture is followed directly by whatever comes next.
        If sCaption <> String.Empty Then
            sBodyText = sBodyText & "<tr>" & vbNewLine
            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
            sBodyText = sBodyText & "<br />" & vbNewLine
            ' The caption is inserted without escaping, so any markup characters in it are read as
            ' HTML.
            sBodyText = sBodyText & "<div class=""textCaption"">" & sCaption & "</div>" & vbNewLine
            sBodyText = sBodyText & "<br />" & vbNewLine
            sBodyText = sBodyText & "</td>" & vbNewLine
            sBodyText = sBodyText & "</tr>" & vbNewLine
        End If

    End Sub

    ''' <summary>
    ''' Appends a picture for the print-screen page as a single table row. The row holds a break,
    ''' the picture sized to at most 650 pixels wide, a green divider and another break. It writes
    ''' no caption, and nothing at all when the file is missing. Like PlaceHelpImageBelow, it writes
    ''' to the module field sBodyText directly.
    ''' </summary>
    Friend Sub PlacePrintHelpImageBelow(sImageName As String)

        ' Same guard as the topic helper: a missing file yields no row and no divider, while an
        ' unreadable image still throws from the Bitmap constructor.
        If IO.File.Exists(sImageName) = False Then Exit Sub

        Dim iWidth As Integer
        Dim iHeight As Integer
        Dim dScale As Double = 1

        ' Bytes are read into memory so the file is not left open; only the pixel size is used.
        Dim bm As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

        iWidth = bm.Width
        iHeight = bm.Height
        bm.Dispose()
        ' This reduces to iWidth divided by 650, so wider pictures end up 650 wide. For example,
        ' 1300 by 800 gives a factor of 2 and a 650 by 400 box. A 975 by 500 picture gives 1.5,
        ' and its height 333.3 is stored as 333. Pictures 650 or narrower are left at their own
        ' size.
        If iWidth > 650 Then dScale = (iWidth - 650) / 650 + 1
        iWidth /= dScale
        iHeight /= dScale
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
        sBodyText = sBodyText & "<br />" & vbNewLine
        ' No newline is added after the image div, so the divider markup starts on the same source
        ' line; this does not change how the page renders.
        sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(iWidth) & """ height=""" & CInt(iHeight) & """ /></div>"
        ' Unlike the topic helper, the divider sits inside the same cell and below the picture, so
        ' on this page each picture is closed off by a divider instead of introduced by one.
        sBodyText = sBodyText & gsGreenDivider & vbNewLine
        sBodyText = sBodyText & "<br />" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

End Module
