''' <summary>
''' Builds the HTML help text for an introduction and ten lessons that walk a user through turning a
''' straight skirt into a flared skirt in the pattern editor, then grouping and printing the
''' patterns. Each PELesson method passes the caller's string ByRef to helper routines, so every
''' heading, paragraph, step list and screenshot is written into that one string. The lessons share
''' the module's fixed image folder and column span, plus a scratch image-name field that each
''' lesson reassigns before every image. Within a section the calls follow the same order: heading,
''' list row opened, items appended, row closed, then screenshot and divider. The global gbPrintDoc
''' flag decides whether lessons 1 to 9 end with one more divider after their last image.
''' </summary>
Module modPEProject
    ' Project Name: modPEProject
    ' Function:     Module to store all functions, makes code easier to find and understand
    ' -----------------------------------------------------------------------------------
    Dim sImageName As String
    ''' <summary>
    ''' Folder for every screenshot in this module, built from the global system path when the
    ''' module's fields are initialized. Because the field is ReadOnly and set once, a later change
    ''' to gsSystemPath does not change it. The trailing backslash lets the lessons append a bare
    ''' file name: with a system path of X, pe11.png becomes X\Help\Images\PEHelp\Project\pe11.png.
    ''' The scratch field sImageName, declared just above, is shared by all lessons and reassigned
    ''' before each use, so no lesson relies on a value left by another.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\PEHelp\Project\"
    ''' <summary>
    ''' Column span passed as a string to every numbered and bulleted list row in the module. All
    ''' lessons use this one value, so changing it changes the list layout of every lesson together.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the introduction: a top-level heading, one paragraph, the finished-pattern screenshot
    ''' and a divider. It uses no lists, so it is the only method here that never opens a list row.
    ''' </summary>
    Friend Sub PELesson0(ByRef sBodyText As String) 'modPEProject
        ' Only the introduction uses an H1. The lessons below start at H2 and their sections use
        ' H3, which keeps a three-level heading order across the whole text.
        InsertHelpH1("PatternMaster Pattern Editor Project", sBodyText)

        ' The body text passes through unchanged apart from being joined with &, so any markup in
        ' it must already be valid HTML.
        InsertHelpRow("The following lessons demonstrate how to use the Pattern Editor tools to edit patterns to " &
                      "create a new style and print the patterns.", sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe84.png"
        ' pe84.png is the same finished-pattern screenshot that closes Lesson 8, so the end result
        ' appears at the start. The empty third argument gives this image no caption text, unlike
        ' most images in later lessons.
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' This divider is written in every case. By contrast, lessons 1 to 9 add their closing
        ' divider only when gbPrintDoc is True.
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes Lesson 1 in three sections: open and rename the example file, draw and trim slash
    ''' lines, then rotate each waist dart into the hem. Each section is a numbered step list
    ''' followed by its screenshot. The lesson ends with a second screenshot showing the result.
    ''' </summary>
    Friend Sub PELesson1(ByRef sBodyText As String) 'modPEProject

        InsertHelpH2("Lesson 1: Transfer Darts", sBodyText)

        InsertHelpH3("Open Project File", sBodyText)

        ' Chr(34) is the double-quote character, so each span comes out as class="txt-dkbluebold"
        ' with a quoted attribute value. In this module dark-blue bold marks tool and command
        ' names, dark-green bold marks file names and dialog buttons, dark-gray bold marks
        ' directions or choices, and dark-red bold marks NOTE labels.
        InsertHelpRow("The <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">DART TRANSFER (DT)</span> tool will be used to develop a flared skirt.  The flared skirt will be created from " &
                      "the straight skirt by rotating one of the waist darts into the hemline of the pattern.  The patterns will be separated from each other to make room for the " &
                      "new flare of the hemlines.  Lines will be drawn on the patterns to show where the pattern will be slashed.  The <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">DART TRANSFER (DT)</span> tool will " &
                      "be used to perform the dart rotation.", sBodyText)

        ' Opens a numbered step list that spans sColSpan columns. Every such call in the module
        ' passes True as its first argument and is closed by EndNumberedListRowHTML before the
        ' next heading, paragraph or image. The item strings hold no step numbers, so reordering
        ' the Append calls reorders the numbered steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Dark-green bold marks the file to open. Only the file name is highlighted; the folder
        ' and command get the blue tool style.
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">OPEN (CTRL-O)</span>, browse to the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">EXAMPLES</span> folder, and open the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SKIRT_PROJECT.LAS</span> file.", sBodyText)
        ' Renaming the file before any edits means every later SAVE (CTRL S) step in lessons 1 to
        ' 8 writes to FLARED_SKIRT_PROJECT.LAS and leaves the example file as it was.
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE AS (FA)</span>, browse to the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">PATTERNS\SKIRTS</span> folder, and save the file as <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">FLARED_SKIRT_PROJECT.LAS</span>.", sBodyText)

        ' Closes the list opened above; the screenshot for this section is placed only after the
        ' list is closed.
        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe11.png"
        ' The third argument is the caption shown with the image. Here it names the section the
        ' screenshot belongs to.
        PlaceArticleImageBelow(sBodyText, sImageName, "Open Skirt Files")

        ' Dividers separate each screenshot from the next section heading or the next image. They
        ' are written without condition inside a lesson; only the lesson's last divider depends on
        ' gbPrintDoc.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw Slash Lines", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To draw the slash lines, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">LINE (LI)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the dart point of the skirt front dart closest to the sideseam.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CTRL KEY</span> down and drag the line down just past the skirt front hemline.  Release the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CTRL KEY</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Repeat these steps to draw a slash line from the skirt back dart point nearest the sideseam.", sBodyText)
        ' The two Intersect steps that follow depend on the order of clicks: the first line
        ' clicked is the one trimmed, and the second is the line it meets.
        AppendNumberedListItemHTML("To trim the new lines to the hemline, choose the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">INTERSECT (IN)</span> command from the Finishes menu.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the first slash line and then <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt front hemline to trim the line.", sBodyText)
        ' Space bar repeat is used throughout the lessons to run the previous command again
        ' without choosing it from a menu. The same wording recurs in lessons 4 and 5.
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SPACE BAR</span> to repeat the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">INTERSECT (IN)</span> command and trim the second slash line on the skirt back to meet the skirt back hemline.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Draw Slash Lines")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Dart Transfer", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The four snaps that follow go in a set order: new opening at the hem, then the pivot at
        ' the dart point, then both waist dart legs. That order matches the wording of each step,
        ' so keep the items together if the list is edited.
        AppendNumberedListItemHTML("To rotate the side front dart from the waist to the hem, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">DART TRANSFER (DT)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the end point of the slash line at the skirt front hemline.  This will be the new dart opening.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the dart point connected to the slash line.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the end of one dart leg at the waist.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the end of the other dart leg at the waist.", sBodyText)
        AppendNumberedListItemHTML("To select the portion of the skirt to rotate, drag a selection window around the left side of the skirt front including the slash line and the left dart leg of the dart closest to the sideseam.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">APPLY</span> button.", sBodyText)
        ' 100% moves the whole dart into the hem. This matches the intro paragraph, which says one
        ' waist dart is fully rotated into the hemline.
        AppendNumberedListItemHTML("Enter 100% of the dart to transfer.", sBodyText)
        AppendNumberedListItemHTML("Select to rotate <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLOCKWISE</span> and press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">APPLY</span> button.  The selected section of the skirt will rotate.", sBodyText)
        ' The back rotates the opposite way to the front because the back pattern is the mirror
        ' side of the skirt. The step names only the direction change and reuses the front steps
        ' above.
        AppendNumberedListItemHTML("Repeat these steps to rotate the dart on the skirt back.  Note that the skirt back will be  rotated <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">COUNTER</span> CLOCKWISE.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe13.png"
        ' Captions the rotation screenshot. The next image, after a divider, shows the result, so
        ' the lesson ends with two images in a row.
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Transfer")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe14.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Darts Transferred to Hemline")

        ' Comparing to True gives the same result as testing the Boolean directly. When gbPrintDoc
        ' is False the lesson ends on its last image with no divider after it.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Writes Lesson 2: delete the old waist and hem pieces left by the dart transfer, then redraw
    ''' the front and back waistlines and hemlines as three-point arcs. It has three sections, each
    ''' with its own step list and screenshot.
    ''' </summary>
    Friend Sub PELesson2(ByRef sBodyText As String) 'modPEProject

        InsertHelpH2("Lesson 2: Redraw Waist and Hemline", sBodyText)

        InsertHelpRow("To complete the waistline and hemline of the skirt, the original lines and arcs will be deleted, and new arcs will be redrawn.", sBodyText)

        InsertHelpH3("Delete Objects", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Long step strings are split across lines with & and implicit line continuation. The
        ' pieces are joined at run time into one list item, so the breaks do not appear in the
        ' output.
        AppendNumberedListItemHTML("To delete the waistline objects, select the front waistline from the left dart leg to " &
                                   "the sideseam and the back waistline from the right dart leg to the sideseam.  Hold down " &
                                   "the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SHIFT KEY</span> while selecting to build the selection set.  Press the " &
                                   "<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">DELETE KEY</span> to remove these objects.", sBodyText)

        ' The remark about objects stacked on top of each other tells the user to repeat the
        ' delete; the helper writes it as plain item text.
        AppendNumberedListItemHTML("To delete other objects, select the slash lines, the remaining dart legs from the " &
                                   "dart transfer, and the entire front and back hemlines.  Press the <span class=" &
                                   Chr(34) & "txt-dkbluebold" & Chr(34) & ">DELETE KEY</span> to remove these objects.  You may have some objects on " &
                                   "top of other objects and may need to select and delete more than once.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe21.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select and Delete Objects")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Redraw the Waistline", sBodyText)

        ' Opens the waistline list. Front and back use the same four steps and differ only in the
        ' part named and the drag direction, LEFT for front and RIGHT for back.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To redraw the FRONT waistline, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ARC (AR)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 1 - the skirt front sideseam at waist.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 2 - the skirt center front at waist.", sBodyText)
        ' The metric value in brackets uses 2.5 cm per inch throughout this module, so 1 inch is
        ' written as 2.5 cm here and 3 inches as 7.5 cm for the hem.
        AppendNumberedListItemHTML("Hold the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CTRL KEY</span> down and drag the mouse to the <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">LEFT</span>. Type 1 (2.5 cm) " &
                                   "on the keyboard and press <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ENTER</span> to place point 3 - the mid point.", sBodyText)
        AppendNumberedListItemHTML("To redraw the BACK waistline, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ARC (AR)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 1 - the skirt back sideseam at waist.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 2 - the skirt center back at waist.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CTRL KEY</span> down and drag the mouse to the <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">RIGHT</span>.  Type 1 (2.5 cm) on " &
                                   "the keyboard and press <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ENTER</span> to place point 3 - the mid point.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe22.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Redraw Hemline")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Redraw the Hemline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The hemline arcs use the same three-point method as the waist, with a 3 inch (7.5 cm)
        ' mid-point offset instead of 1 inch (2.5 cm). The deeper curve follows the flare added in
        ' Lesson 1.
        AppendNumberedListItemHTML("To redraw the FRONT hemline, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ARC (AR)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 1 - the skirt front sideseam at hem.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 2 - the skirt center front at hem.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CTRL KEY</span> down and drag the mouse to the <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">LEFT</span>. Type 3 (7.5 cm) on the " &
                                   "keyboard and press <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ENTER</span> to place point 3 - the mid point.", sBodyText)
        AppendNumberedListItemHTML("To redraw the BACK hemline, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ARC (AR)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 1 - the skirt back sideseam at hem.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to point 2 - the skirt center back at hem.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CTRL KEY</span> down and drag the mouse to the <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">RIGHT</span>. " &
                                   " Type 3 (7.5 cm) on the keyboard and press <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ENTER</span> to place point 3 - the mid point.", sBodyText)
        ' Saving closes each lesson's last list from Lesson 1 to 8, so the next lesson starts from
        ' the saved state of the file.
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe23.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Redraw Waistline")

        ' Same print-only closing divider as in Lesson 1.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Writes Lesson 3: measure the new waist arcs with the tape measure docker, then draw a
    ''' rectangle for the waistband from that length. It has two sections and ends with two
    ''' screenshots.
    ''' </summary>
    Friend Sub PELesson3(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 3:  Draft the Waistband", sBodyText)

        ' The derivation is spelled out in the steps below: front arc plus back arc is half the
        ' waist, and doubling it gives the band length. For example, arcs totalling 15.8 inches
        ' give 15.8 × 2 = 31.6, the length typed in Lesson 3's rectangle step.
        InsertHelpRow("To draft the waistband, measure the skirt front and back waistlines and multiply by 2.  Use the  <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">RECTANGLE (RE)</span> tool to draw the " &
                      "waistband pattern.", sBodyText)

        InsertHelpH3("Measure the Waistline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To measure the waistline, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">TAPE MEASURE (TM)</span>.  The Tape Measure docker will appear.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SHIFT KEY</span> down and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to select the arc on the skirt front waistline.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SHIFT KEY</span> down and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to select the arc on the skirt back waistline.", sBodyText)
        ' Button #1 loads the sum of the two selected arcs. The next two steps multiply it by 2
        ' using the docker's second field.
        AppendNumberedListItemHTML("Press the #1 button on the Tape Measure docker.  This is the length of half of the waistline of the skirt.", sBodyText)
        AppendNumberedListItemHTML("Type a 2 next to the # 2 button on the Tape Measure docker.", sBodyText)
        AppendNumberedListItemHTML("Press the * (multiply) sign to multiply the two values together.   This will be the finished length of the waistband.", sBodyText)
        AppendNumberedListItemHTML("Write the number down.  Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">DONE</span> button to close the Tape Measure docker.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe31.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure Waistline")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw the Rectangle", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ZOOM OUT (ZO)</span>.", sBodyText)
        AppendNumberedListItemHTML("To draw the waistband, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">RECTANGLE (RE)</span>.", sBodyText)
        ' The start point is above the skirt patterns so the new band does not overlap them. Later
        ' lessons refer to its TOP, BOTTOM, LEFT and RIGHT lines.
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> above the skirt front and back patterns to place the first corner of the rectangle.", sBodyText)
        AppendNumberedListItemHTML("Drag the rectangle to the RIGHT and UP and then let go of the mouse.", sBodyText)
        ' Width and height are typed as one comma-separated pair, width first. The metric pair
        ' follows the module's 2.5-per-inch rule: 31.6 becomes 80 and 3 becomes 7.5.
        AppendNumberedListItemHTML("Type 31.6, 3 (80,7.5 if working in centimeters) on the command line and press the  <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ENTER KEY</span> on your keyboard.  The rectangle will be drawn 31.6 inches (80 cm) long and 3 inches (7.5 cm) high.", sBodyText)
        AppendNumberedListItemHTML("To center the patterns on screen, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ZOOM ALL (ZA)</span>.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe32.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Enter Rectangle Dimensions on Command Line")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe33.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Draw Waistband")

        ' Same print-only closing divider as the earlier lessons; Lesson 3's two final images are
        ' still separated by the unconditional divider above.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes Lesson 4, the longest list sequence in the module. It sets up the Offset tool, adds
    ''' seam allowances to the skirt front, the skirt back and the waistband, then switches to a
    ''' larger distance for the hem and the waistband overlap. The lesson ends with a short
    ''' zoom-and-save list.
    ''' </summary>
    Friend Sub PELesson4(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 4: Add Seam Allowances", sBodyText)

        InsertHelpRow("Seam allowances will be using the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">OFFSET (OF)</span> and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">INTERSECT (IN)</span> tools.", sBodyText)
        ' This rule explains the step lists below: the front list never offsets the center front
        ' line, while the back list starts with the center back seam.
        InsertHelpRow("The skirt center front is a fold line and will not get a seam allowance.", sBodyText)

        InsertHelpH3("Offset (OF) Tool", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose  <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ZOOM OUT (ZO)</span>.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">OFFSET (OF)</span>.", sBodyText)
        ' The span here covers the whole phrase, distance and unit note included, not just a
        ' command name. 0.5 inch is given as 1.25 cm by the 2.5-per-inch rule.
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">0.5 (1.25 if using centimeters) for the distance.</span>", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">APPLY</span> button.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe41.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Seam Allowances")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Skirt Front Seam Allowances", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Each offset follows the same click-then-drag pair, and the drag direction sets the side
        ' the new line lands on. For example, the waistline is dragged UP and the front hip curve
        ' LEFT.
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt front waistline.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse UP and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt front hip curve.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the LEFT and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt front sideseam.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe42.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Skirt Front Seam Allowances")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Skirt Back Seam Allowances", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The back list opens with a space-bar repeat because the Offset tool is still active from
        ' the front section. There is no step to choose it again.
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt center back seam.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the LEFT and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset line.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt back waistline.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse UP and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt back hip curve.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the RIGHT and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt back sideseam.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the RIGHT and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset line.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe43.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Skirt Back Seam Allowances")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Waistband Seam Allowances", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The waistband receives offsets on TOP, LEFT and BOTTOM at the seam distance. Its RIGHT
        ' line is offset later at the larger overlap distance.
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the waistband TOP line.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse UP and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset line.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the waistband LEFT line.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the LEFT and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset line.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the waistband BOTTOM line.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the DOWN and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset line.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe44.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Waistband Seam Allowances")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Add the Hem Allowance and Waistband Overlap", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The distance changes from 0.5 to 2 inches (1.25 to 5 cm), so the hem allowance and
        ' waistband overlap are four times the seam allowance.
        AppendNumberedListItemHTML("On the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">OFFSET (OF)</span> docker, change the distance to 2 (5 cm) and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">APPLY</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt front hemline.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the DOWN and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt back hemline.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the DOWN and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SPACE BAR</span> to repeat the OFFSET tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the waistband RIGHT line.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the RIGHT and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to place the offset line.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe45.png"
        ' Two screenshots follow this list, the docker change and then the result, each followed
        ' by a divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "Change Seam Allowance Distance")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe46.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Hem Allowance and Waistband Overlap")

        InsertHelpImageDivider(sBodyText)

        ' A second list is opened after the images for the final zoom and save steps. It shows a
        ' list row can follow an image divider within the same lesson.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To center the patterns on screen, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ZOOM ALL (ZA)</span>.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Print-only closing divider; the lesson's last element before it is a list row, not an
        ' image.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes Lesson 5 as a single list and screenshot: the Intersect tool joins the offset cutting
    ''' lines at each corner.
    ''' </summary>
    Friend Sub PELesson5(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 5:  Finish Seam and Hem Allowances", sBodyText)

        ' Offset lines from Lesson 4 do not meet at the corners; this lesson connects them.
        InsertHelpRow("The <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">INTERSECT (IN)</span> tool will be used to complete the seam and hem allowances.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To connect the horizontal and vertical allowances, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">INTERSECT (IN)</span>.", sBodyText)
        ' Each corner is clicked twice in opposite orders: TOP then RIGHT, then RIGHT then TOP.
        ' Lesson 1's Intersect steps trim the first line clicked to meet the second, so one pass
        ' adjusts each line and both must be done for a closed corner.
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the TOP cutting line of the waistband.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the RIGHT cutting line of the waistband.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SPACE BAR</span> to repeat the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">INTERSECT (IN)</span> command.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the RIGHT cutting line of the waistband.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the TOP cutting line of the waistband.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SPACE BAR</span> each time to repeat the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">INTERSECT (IN)</span> command.", sBodyText)
        ' The remaining corners are left to the user with the screenshot as a guide, rather than
        ' listed step by step.
        AppendNumberedListItemHTML("Continue around each pattern extend the cutting lines until your patterns look like those in the image below.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe51.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Intersect (IN) Tool")

        ' Print-only closing divider after the single screenshot.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes Lesson 6: set grainline length, place vertical grainlines on both skirt pieces, then
    ''' a horizontal one on the waistband. It ends with a screenshot of all three.
    ''' </summary>
    Friend Sub PELesson6(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 6:  Add Grainlines", sBodyText)

        InsertHelpRow("Grainlines are used to align the patterns to the fabric grain during the cutting process.  Grainlines will be added to all patterns.", sBodyText)

        ' Red bold NOTE label sits in a plain paragraph before the first section, so it applies to
        ' the whole lesson.
        InsertHelpRow("<span class=" & Chr(34) & "txt-dkredbold" & Chr(34) & ">NOTE:</span>  After placement, you can select and move each grainline as desired.", sBodyText)

        InsertHelpH3("Grainline Settings", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To add the grainline, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">PLACE SYMBOLS (PS)</span>.", sBodyText)
        AppendNumberedListItemHTML("Select TWO-WAY GRAIN from the drop-down box.", sBodyText)
        ' 20 inches becomes 50 cm, following the module's 2.5-per-inch rule.
        AppendNumberedListItemHTML("Enter 20 (50 cm) for the length.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe61.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grainline Settings")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Place Vertical Grainlines", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only the direction changes between the two sections. Length and symbol type set in the
        ' first list still apply, so the later lists do not repeat them.
        AppendNumberedListItemHTML("Choose VERTICAL for the direction.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">PLACE</span> button.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> near the TOP of the center front line on the skirt front to place the skirt front grainline.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">PLACE</span> button again.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> near the TOP of the center back line on the skirt back to place the skirt back grainline.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe62.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Vertical Grainlines on the Skirt Front and Back")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Place Horizontal Grainline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The waistband takes a horizontal grainline because it was drawn as a long horizontal
        ' rectangle in Lesson 3, while the skirt pieces run vertically.
        AppendNumberedListItemHTML("Change the direction to HORIZONTAL.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">PLACE</span> button.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> near the LEFT side of the waistband to place the waistband grainline.", sBodyText)
        AppendNumberedListItemHTML("Press the X button to close the docker.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe63.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Horizontal Grainline on the Waistband")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe64.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grainline Placement")

        ' Print-only closing divider after the overview screenshot.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes Lesson 7: three near-identical lists that add a text label to the skirt front, skirt
    ''' back and waistband. Each list has its own screenshot, and a final image shows all three.
    ''' </summary>
    Friend Sub PELesson7(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 7: Add Text", sBodyText)

        InsertHelpRow("Pattern labels can be added to each pattern using the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">TEXT (TE)</span> tool.", sBodyText)

        InsertHelpH3("Skirt Front Text", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">TEXT (TE)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> inside the SKIRT FRONT.", sBodyText)
        ' The actual label text is not in the string; the step points to the screenshot placed
        ' right after this list.
        AppendNumberedListItemHTML("Enter the text shown below, make font settings, as desired and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">APPLY</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe71.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Text to Skirt Front")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Skirt Back Text", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">TEXT (TE)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> inside the SKIRT BACK.", sBodyText)
        AppendNumberedListItemHTML("Enter the text shown below, make font settings, as desired and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">APPLY</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)


        ' Load image into new font article
        sImageName = sImagePath & "pe72.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Text to Skirt Back")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Waistband Text", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">TEXT (TE)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> inside the WAISTBAND.", sBodyText)
        AppendNumberedListItemHTML("Enter the text shown below, make font settings, as desired and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">APPLY</span>.", sBodyText)
        ' Save is added only after the last label rather than after each piece, so the three
        ' labels are saved together.
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe73.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Text to Waistband")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe74.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Text")

        ' Print-only closing divider after the overview image.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes Lesson 8: square-line notches on the front and back sideseams, a mid-point notch on
    ''' the waistband, and the finished-pattern image.
    ''' </summary>
    Friend Sub PELesson8(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 8:  Add Notches", sBodyText)

        InsertHelpRow("Notches will be placed on the sideseams of the skirt using the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SQUARE LINE (SQ)</span> tool.  The back notch will be flipped to place " &
                      "it in the correct direction.  A notch will be placed on the waistband using the  <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">LOCATE MID (LM)</span> and <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">LINE (LI)</span> tools.", sBodyText)

        InsertHelpH3("Place Skirt Front Notch", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ZOOM WINDOW (ZW)</span> and drag a zoom window around the top of the skirt front.", sBodyText)
        AppendNumberedListItemHTML("To place a notch on the skirt front sideseam, <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> ON the sideseam below the hip curve on the skirt front to select it.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SQUARE LINE (SQ)</span>. ", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the top point of the selected line.", sBodyText)
        ' 0.25 inch is given as 0.6 cm, close to 0.25 × 2.5 = 0.625. The same length is used for
        ' all three notches.
        AppendNumberedListItemHTML("Enter 0.25 (0.6 cm) on the docker for the length and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">APPLY</span>.", sBodyText)
        AppendNumberedListItemHTML("Close the docker.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe81.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Skirt Front Notch")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Place Skirt Back Notch", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To place a notch on the skirt back sideseam, <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the sideseam below the hip curve on the skirt back to select it.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SQUARE LINE (SQ)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the top point of the selected line.", sBodyText)
        AppendNumberedListItemHTML("Enter 0.25 (0.6 cm) on the docker for the length and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">APPLY</span>.", sBodyText)
        ' Only the back notch gets the FLIP step, matching the intro paragraph's note that the
        ' back notch is flipped to face the right direction.
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">FLIP</span> button to flip the notch to the left.", sBodyText)
        AppendNumberedListItemHTML("Close the docker.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe82.png"
        ' This screenshot has an empty caption, like the introduction's image; every other image
        ' in the lesson is captioned.
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Place Waistband Notch", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To place a notch in the middle of the waistband, <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> to select the bottom line on the waistband.", sBodyText)
        ' Locate Mid adds a helper point at the midpoint of the selected line. The notch is drawn
        ' from that point, and the point is deleted once the notch exists, leaving only the notch
        ' line.
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">LOCATE MID (LM)</span> to place a point in the middle of the line.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">LINE (LI)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SNAP</span> to the point just placed.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse UP.", sBodyText)
        AppendNumberedListItemHTML("Type 0.25 (0.6 cm) on the keyboard and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">ENTER</span>.", sBodyText)
        ' The word ONLY stresses that the selection window must not catch the new notch line or
        ' the waistband edge. Otherwise the delete would remove them too.
        AppendNumberedListItemHTML("Drag a selection window ONLY around the point just placed to select it and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">DELETE</span>.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE (CTRL S)</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe83.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waistband Notch")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe84.png"
        ' Reuses pe84.png, the same image shown in the introduction, this time captioned as the
        ' finished patterns.
        PlaceArticleImageBelow(sBodyText, sImageName, "The Finished Patterns")

        ' Print-only closing divider after the finished-pattern image.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Writes Lesson 9: a bulleted reason for grouping, a NOTE, one numbered list of grouping
    ''' steps, then before-and-after screenshots.
    ''' </summary>
    Friend Sub PELesson9(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 9:   Grouping Patterns", sBodyText)

        ' Bullet rows take only the column span, with no leading flag as the numbered rows have.
        ' They are opened and closed in the same way around their items.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' GetArrowColor is called once for each bullet, and each item gets the value returned by
        ' its own call.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Before printing the patterns, they will be grouped separately to create one unit for each pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Grouped patterns are easier to move on the print screen to reduce the number of pages to print.", sBodyText)

        ' The bullet row is closed before the NOTE paragraph and the numbered list, so the two
        ' list kinds never overlap.
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=" & Chr(34) & "txt-dkredbold" & Chr(34) & ">NOTE: </span>  You must select and group each pattern separately so they can be moved around on the print screen.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To group the lines and arcs of the skirt front pattern, drag a selection window around the skirt front pattern.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">GROUP PATTERNS (CTRL G)</span>.", sBodyText)
        ' The visible star and the hidden construction points tell the user the grouping worked.
        ' The before-and-after images below show the same change.
        AppendNumberedListItemHTML("When the pattern is grouped, you will see a star in the center and the construction points will no longer be visible.", sBodyText)
        AppendNumberedListItemHTML("Repeat to group the skirt back and waistband patterns.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe91.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Ungrouped Patterns")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe92.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grouped Patterns")

        ' Print-only closing divider after the grouped-patterns image.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Writes Lesson 10, the longest lesson: printer and paper settings, selecting and arranging
    ''' patterns on the print screen, choosing pages, printing to PDF, and opening the result.
    ''' Several sections end with two or more screenshots in a row.
    ''' </summary>
    Friend Sub PELesson10(ByRef sBodyText As String) 'modPEProject
        InsertHelpH2("Lesson 10:   Print Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Whether printing the patterns on a home printer or plotting the patterns on a " &
                                  "commercial plotter, the steps for printing are the same.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Settings, such as paper size and orientation, can be set as desired.", sBodyText)
        ' Legal size is 8.5 × 14 inches. The text says any paper size may be used, so the later
        ' legal-paper steps are an example, not a requirement.
        AppendBulletItemHTMLArrow(GetArrowColor(), "This lesson will use legal size, 8.5 X 14 paper; however, you may choose whatever paper size " &
                                  "you have in the paper size box.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' This paragraph mixes a <strong> tag with the span classes. The helper receives it
        ' unchanged as HTML.
        InsertHelpRow("<span class=" & Chr(34) & "txt-dkredbold" & Chr(34) & ">NOTE: </span> We recommend that you print your " &
                      "patterns to a PDF file  before sending them to the printer so they can be checked for accuracy.  Review the Article - <strong>Printing to PDF</strong> on the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">HELP CENTER ARTICLES</span> tab.", sBodyText)

        InsertHelpH3("Make Printer Settings", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">PRINT/PLOT (CTRL P)</span>", sBodyText)
        ' Dark-gray bold marks the printer choice, in line with its use for directions and counts
        ' elsewhere in the module.
        AppendNumberedListItemHTML("On the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">PRINTER PROPERTIES</span> screen, select <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">MICROSOFT PRINT TO PDF</span> (or another PDF writer such as CutePDF or Adobe PDF) for " &
                                   "the printer name.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">PROPERTIES</span> button.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ADVANCED</span> button.", sBodyText)
        AppendNumberedListItemHTML("To set the paper size to 8.5 X 14, choose <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">LEGAL</span> for the paper size (or equivalent, as desired).", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">OK</span> button on the Advanced Properties screen.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">OK</span> button on the Document Properties screen.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">OK</span> button on the Print Properties screen.", sBodyText)
        AppendNumberedListItemHTML("The <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">PATTERNMASTER PRINT</span> screen will appear with the patterns placed on a grid.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe101.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Printer Name")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe102.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Press Advanced Button")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe103.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Legal Paper Size")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe104.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "PatternMaster Print Screen")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "peprinttoolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen Toolbar")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Selecting Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To move and arrange patterns on the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">PRINT SCREEN</span> and print on the fewest number of pages," &
                                   " patterns must first be selected.", sBodyText)
        ' Red here describes how a selected pattern looks on screen, not a NOTE label.
        AppendNumberedListItemHTML("With <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SELECT PATTERN</span> set in the drop-down box, <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on a pattern to select it.  " &
                                   "It will turn <span class=" & Chr(34) & "txt-dkredbold" & Chr(34) & ">RED</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pepatterntoolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Pattern on Print Screen Toolbar")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe105.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Selected")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Arrange Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the skirt BACK pattern to select it.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">FLIP VERT</span> button on the toolbar.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> the skirt FRONT pattern to select it.", sBodyText)
        ' Two presses give 180 degrees, so each press turns the pattern 90 degrees; the waistband
        ' step below uses one press for 90.
        AppendNumberedListItemHTML("Press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ROTATE</span> button on the toolbar <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">TWICE</span> to rotate the pattern 180 degrees.", sBodyText)
        AppendNumberedListItemHTML("Move the front skirt to the left nearer the back skirt.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> on the waistband pattern and press the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">ROTATE</span> button on the toolbar <span class=" & Chr(34) & "txt-dkgraybold" & Chr(34) & ">ONCE</span> to rotate the pattern 90 degrees.", sBodyText)
        AppendNumberedListItemHTML("Select each pattern and position the patterns as shown below.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe106.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Arrange Patterns")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Select Pages to Print", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To select the tiles to print, choose Select Page from the drop-down box.", sBodyText)
        AppendNumberedListItemHTML("<span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">CLICK</span> inside each rectangle to select it as shown below.  Selected pages will turn YELLOW.", sBodyText)
        ' The steps around this line use colour as the selection state: patterns turn red when
        ' selected and pages turn yellow, and only yellow pages are printed.
        AppendNumberedListItemHTML("ONLY the pages in YELLOW will be printed.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pepagetoolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Page on Print Screen Toolbar")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe107.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Selected Pages to Print")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Print Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">PRINT</span> to create the PDF file with the selected pages and press YES.", sBodyText)
        AppendNumberedListItemHTML("When the <span class=" & Chr(34) & "txt-dkbluebold" & Chr(34) & ">SAVE PRINT OUTPUT AS</span> screen appears, enter a file name, select the location to save the PDF file, and press <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">SAVE</span>.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The NOTE sits between the print list and its screenshots so it comes right after the
        ' save step it refers to.
        InsertHelpRow("<span class=" & Chr(34) & "txt-dkredbold" & Chr(34) & ">NOTE: </span> Please be certain to note where you are saving the PDF file so that you can open it in Adobe Reader.", sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe108.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe109.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Print Output As Screen")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Open PDF File in Adobe Reader", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Open <span class=" & Chr(34) & "txt-dkgreenbold" & Chr(34) & ">Windows File Manager</span> and browse to the location where you saved " &
                                   "the PDF file and double click on it to open it in Adobe Reader.", sBodyText)
        AppendNumberedListItemHTML("Check each page and then send the document to your printer.", sBodyText)
        ' Registration marks and row and column numbers are described as part of the printed
        ' output. They let the tiled pages be matched up.
        AppendNumberedListItemHTML("Each page will have registration marks in each corner and row and column numbers at the bottom.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe110.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "PDF Document in File Manager")

        InsertHelpImageDivider(sBodyText)

        ' Load image into new font article
        sImageName = sImagePath & "pe111.png"
        ' The lesson ends on this image with no divider after it in either mode, since no
        ' gbPrintDoc check follows here as it does in lessons 1 to 9.
        PlaceArticleImageBelow(sBodyText, sImageName, "PDF Pattern File Open in Adobe Reader")
    End Sub

End Module
