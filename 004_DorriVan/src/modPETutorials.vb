''' <summary>
''' Builds the Pattern Editor tutorial help pages as HTML text. Each Friend Sub takes the caller's
''' body string ByRef and passes it, call by call, to shared help-formatting routines that add
''' headings, explanatory rows, numbered step lists, figure images with captions, and dividers. The
''' subs share two read-only module values, the guide image folder and a list column span, plus one
''' mutable field that holds the current image path between building it and handing it to the image
''' call. Figure captions run from 1 to 32 across the subs in the order they appear here, and the
''' step text cites those numbers, so the subs form one numbered sequence. Three subs add a section
''' group heading only when gbReleaseMode is False.
''' </summary>
Module modPETutorials
	''' <summary>
	''' Set once, when the module is first used, by appending the guide folder to gsSystemPath.
	''' gsSystemPath must already hold its final value by then, because this ReadOnly field is not
	''' rebuilt later. Every image below is this path plus a "tutorials\" file name. For example, a
	''' system path of C:\App gives C:\App\Help\Images\PEHelp\Guide\tutorials\clicksnap1.png.
	''' </summary>
	Private ReadOnly sImagePath As String = gsSystemPath + "\Help\Images\PEHelp\Guide\"
	''' <summary>
	''' Scratch field shared by every sub. Each sub assigns it immediately before the
	''' PlaceArticleImageBelow call that reads it, so no value has to survive from one sub to the
	''' next. After any sub returns, it still holds the last image path that sub built.
	''' </summary>
	Private sImageName As String
	''' <summary>
	''' Column span passed as a string to every CreateNumberedListRowHTML call in the module, so
	''' every tutorial step list gets the same span. Changing this one value changes all of them at
	''' once.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"

	''' <summary>
	''' Opening page of the series: a title, one explanatory row naming the EXAMPLES folder, and a
	''' divider, with no list and no figure. Like every sub here, it only passes sBodyText on to the
	''' formatting routines and never reads or clears it, so whatever the caller already put in the
	''' string stays in front.
	''' </summary>
	Friend Sub PETutorialIntro(ByRef sBodyText As String)
		' This is the only H1 in the module. The other subs start at H2 or H3, so this sub's
		' output sits above theirs in the heading hierarchy.
		Call InsertHelpH1("Pattern Editor Tutorials", sBodyText)
		' Quotes inside the HTML class attributes are written as doubled quotes, which is how a VB
		' string literal holds one quote character. The span classes are the emphasis styles
		' reused across all the lessons.
		Call InsertHelpRow("The following lessons provide practice for the main CAD tools in the Pattern Editor.  Use the files in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder to complete each lesson.", sBodyText)
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' Holds four mini-lessons: click line, snap line, click arc and snap arc. Each follows the
	''' same order: an H4 heading, optional explanatory rows, a numbered list opened and closed
	''' around its steps, then one figure and a divider. Figures 1 to 4 start the continuous caption
	''' numbering used across the module.
	''' </summary>
	Friend Sub PETutorialClickSnap(ByRef sBodyText As String)
		' The Essential Concepts group heading is added only outside release mode, so in a release
		' build the first heading this sub emits is the H3 below. The same gbReleaseMode test
		' guards the group headings in PETutorialAlign and PETutorialIntersect.
		If Not gbReleaseMode Then Call InsertHelpH2("Essential Concepts", sBodyText)
		Call InsertHelpH3("Clicking and Snapping", sBodyText)
		Call InsertHelpH4("Click Line", sBodyText)
		' Throughout the module, txt-dkbluebold spans mark left-button clicks and txt-dkgreenbold
		' spans mark right-button snaps. New steps should reuse those two classes so the wording
		' stays consistent from lesson to lesson.
		Call InsertHelpRow("<span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button when an exact location IS NOT required.", sBodyText)
		Call InsertHelpRow("To <span class=""txt-dkbluebold"">CLICK</span>, press down with the <span class=""txt-dkbluebold"">LEFT</span> mouse and then, <span class=""txt-dkgraybold"">without dragging the mouse</span>, let up the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)

		' Opens a numbered list row, and the items appended next belong to it until
		' EndNumberedListRowHTML. Every Create call in this module is matched by exactly one End
		' call before the next heading or image, and list rows are never nested. New steps must go
		' between the pair. The True argument is the same at every call site.
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose the Line (LI) command.", sBodyText)
		Call AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
		' The "(Fig. 1)" text is typed by hand and must match the caption passed to
		' PlaceArticleImageBelow further down. Nothing in the code links the two, so a renumbered
		' caption needs this reference changed as well.
		Call AppendNumberedListItemHTML("Move the cursor inside Box 1 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button (Fig. 1).", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Builds the full file path for the first figure. Only the file name changes from one
		' figure to the next; the folder always comes from sImagePath.
		sImageName = sImagePath + "tutorials\clicksnap1.png"
		' The figure number in the caption is literal text. Inserting or removing a numbered
		' figure anywhere in the module means renumbering every later caption and every "(Fig. n)"
		' reference in the step text, across all the following subs.
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1.  Clicking and Snapping - Click Line")
		' Every figure in the module is followed by a divider like this one, except the final
		' image in PETutorialScissors.
		Call InsertHelpImageDivider(sBodyText)

		Call InsertHelpH4("Snap Line", sBodyText)
		Call InsertHelpRow("<span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button when an exact location or point on an object IS required.", sBodyText)
		Call InsertHelpRow("To <span class=""txt-dkgreenbold"">SNAP</span>, move the arrow cursor near the desired point and press down with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
		Call InsertHelpRow("<span class=""txt-dkgraybold"">Without dragging the mouse</span>, let up the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
		Call InsertHelpRow("You should see the arrow cursor jump to the nearest construction point or standard point.", sBodyText)

		' A fresh list row is opened after the previous one was closed and its figure placed. Each
		' lesson therefore has its own numbering starting from the first item.
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose the Line (LI) tool.", sBodyText)
		Call AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button (Fig. 2).", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor near Box 1 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
		Call AppendNumberedListItemHTML("Watch the cursor attach to the nearest point (a corner of the box or the number in it).", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Image file names use the lesson name plus a running digit within the lesson, clicksnap1
		' to clicksnap4 here. That digit is separate from the figure number; the two happen to
		' match only in this sub, since select1 carries figure 6, for example.
		sImageName = sImagePath + "tutorials\clicksnap2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2.  Clicking and Snapping - Snap Line")
		Call InsertHelpImageDivider(sBodyText)

		' The Click Arc lesson has no explanatory rows, so the list row follows the heading
		' directly.
		Call InsertHelpH4("Click Arc", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose the Arc (AR) tool.", sBodyText)
		Call AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor inside Box 1 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button (Fig. 3).", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
		Call AppendNumberedListItemHTML("Drag the mouse to shape the Arc and watch the point between the two end points of the arc.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button to place the third Arc point.", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\clicksnap3.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3.  Clicking and Snapping - Click Arc")
		Call InsertHelpImageDivider(sBodyText)

		' Uses the same six steps as Click Arc, with snap wording and green spans in place of
		' click wording and blue spans.
		Call InsertHelpH4("Snap Arc", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose the Arc (AR) tool.", sBodyText)
		Call AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span>.", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor inside Box 1 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button (Fig. 4).", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
		Call AppendNumberedListItemHTML("Drag the mouse to shape the Arc and watch the point between the two end points of the arc.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button to place the third Arc point.", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\clicksnap4.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4.  Clicking and Snapping - Snap Arc")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' One lesson with a single list and figure 5. Its first step opens the PETUTORIAL.LAS example
	''' and its last step clears the drawing without saving. Every later sub repeats those two steps
	''' word for word in at least one of its lists.
	''' </summary>
	Friend Sub PETutorialDirectDistance(ByRef sBodyText As String)
		Call InsertHelpH3("Draw Line by Distance", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or <span class=""txt-dkgreenbold"">SNAP</span> to place the start point of the line (Fig. 5).", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor in the direction you want the line to go.", sBodyText)
		Call AppendNumberedListItemHTML("Type the distance on the keyboard.", sBodyText)
		Call AppendNumberedListItemHTML("Watch the <span class=""txt-dkgraybold"">COMMAND LINE</span> to see the distance entered.", sBodyText)
		Call AppendNumberedListItemHTML("Press <span class=""txt-dkgraybold"">ENTER</span> to place the end point of the line the exact distance entered.", sBodyText)
		' txt-dkredbold appears only in this do-not-save warning, which recurs at the end of the
		' later lessons. It is a different class from the txt-redbold used to show the selection
		' colour.
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Lessons with a single figure name their file either with or without a trailing digit:
		' drawdistance.png here, group1.png in PETutorialGrouping. File names therefore cannot be
		' derived from the lesson name, and each one has to match the file on disk exactly.
		sImageName = sImagePath + "tutorials\drawdistance.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Direct Distance Entry")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' An explanatory row, one numbered list and two images. Only the first image takes part in the
	''' figure numbering.
	''' </summary>
	Friend Sub PETutorialSelecting(ByRef sBodyText As String)
		Call InsertHelpH3("Selecting Objects", sBodyText)
		' txt-redbold shows the selection colour here and again in PETutorialRotate.
		Call InsertHelpRow("Objects must first be selected before you can perform any of the editing tools. When an object is selected, it will turn <span class=""txt-redbold"">RED</span>.", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor to the <span class=""txt-dkbluebold"">CLICK</span> and above Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> down and hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button and drag a green window around all of Box 1 (Fig. 6).  all the lines are selected and turn red.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button down and drag a green window around half of Box 1.  Only those lines fully inside the green window are selected.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button on one line of Box 1. The selected segment turns red.", sBodyText)
		Call AppendNumberedListItemHTML("Hold the <span class=""txt-dkgraybold"">SHIFT </span> key down and <span class=""txt-dkbluebold"">CLICK</span> to select additional lines.", sBodyText)
		Call AppendNumberedListItemHTML("To deselect a selected line, hold <span class=""txt-dkgraybold"">SHIFT </span> key down and <span class=""txt-dkbluebold"">CLICK</span> on the line you want to deselect.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Both images follow the single list, and the list refers only to "Fig. 6", the first of
		' them.
		sImageName = sImagePath + "tutorials\select1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6.  Dragging a Selection Window")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\select2.png"
		' This caption has no figure number, so it sits outside the 1 to 32 sequence, as does the
		' second image in PETutorialAlign. Giving it a number would shift every later caption and
		' reference.
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Objects Selected in Red")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' Two lessons, command line measuring and the Tape Measure docker, each with its own H4, list
	''' row, figure and divider (figures 7 and 8). Both lists begin by reopening the example file
	''' and end by clearing it, so each lesson stands on its own.
	''' </summary>
	Friend Sub PETutorialMeasuring(ByRef sBodyText As String)
		Call InsertHelpH3("Measuring Objects", sBodyText)
		Call InsertHelpH4("Command Line Measuring", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Select a line.", sBodyText)
		Call AppendNumberedListItemHTML("Look at the <span class=""txt-dkgraybold"">COMMAND LINE</span> (Fig. 7).  The length of the segment is displayed.", sBodyText)
		Call AppendNumberedListItemHTML("Select several lines and arcs.", sBodyText)
		Call AppendNumberedListItemHTML("The combined length of all the selected objects is displayed on the <span class=""txt-dkgraybold"">COMMAND LINE</span>.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\measure1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7.  Command Line Measuring")
		Call InsertHelpImageDivider(sBodyText)

		' The second lesson starts here. The previous list row and its figure are already closed
		' off by the divider above, so the new H4 begins a separate block.
		Call InsertHelpH4("Tape Measure", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Tape Measure (TM)</span> tool.  The docker window appears (Fig. 8).  You may drag the Tape Measure screen to other locations on the screen if needed.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> to select one line on Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("Press the 1 button on the Tape Measure screen.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> to select one line of Box 2.", sBodyText)
		Call AppendNumberedListItemHTML("Press the 2 button on the Tape Measure screen.  You can now add or subtract the numbers.", sBodyText)
		Call AppendNumberedListItemHTML("You may also put a measurement in 1 and then multiply of divide by putting a number in 2.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\tapemeasure.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8.  Tape Measure")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' Zoom All, then Zoom Window. The first list opens the example file but has no clearing step,
	''' and the second list does not reopen the file. Its steps continue from the drawing the first
	''' list left open. Figures 9 to 12 come in pairs, two after each list.
	''' </summary>
	Friend Sub PETutorialZooms(ByRef sBodyText As String)
		Call InsertHelpH3("Zooms", sBodyText)
		Call InsertHelpH4("Zoom All", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Select All (SA)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button down.", sBodyText)
		Call AppendNumberedListItemHTML("Drag the mouse to the <span class=""txt-dkgreenbold"">RIGHT</span> until Boxes 2 and 4 are off the Screen (Fig. 9).", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Zoom All (ZA)</span> tool (Fig. 10).", sBodyText)
		Call AppendNumberedListItemHTML("All boxes move back into view.", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Both Zoom All images share the same caption title and differ only in figure number, and
		' each gets its own divider.
		sImageName = sImagePath + "tutorials\zoomall1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9.  Zoom All")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\zoomall2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 10.  Zoom All")
		Call InsertHelpImageDivider(sBodyText)

		Call InsertHelpH4("Zoom Window", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor to the top and <span class=""txt-dkbluebold"">CLICK</span> on Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Zoom Window (ZW)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("Hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button down and drag a green window down and to the <span class=""txt-dkgreenbold"">RIGHT</span> around Box 1 (Fig. 11).  Box 1 is now enlarged (Fig. 12).", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Zoom All (ZA)</span> tool to see the whole drawing on the screen.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' The Zoom Window pair follows the same pattern, figures 11 and 12, referenced together in
		' a single list item above.
		sImageName = sImagePath + "tutorials\zoomwindow1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 11.  Zoom Window")
		Call InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath + "tutorials\zoomwindow2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 12.  Zoom Window")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' The Group and Ungroup lessons share one figure. Both list rows are closed before figure 13
	''' is placed, so the image appears after the ungroup steps even though the group steps refer to
	''' it.
	''' </summary>
	Friend Sub PETutorialGrouping(ByRef sBodyText As String)
		Call InsertHelpH3("Grouping Objects", sBodyText)
		Call InsertHelpH4("Group Objects", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Select all of Box 1 (Fig. 13).", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Group Objects (Ctrl G)</span> tool.  The construction points are no longer visible indicating the box is now grouped.", sBodyText)
		' Closing this row before the next H4 keeps each list bounded by its own heading. The
		' ungroup list then starts its numbering again at one.
		Call EndNumberedListRowHTML(sBodyText)
		Call InsertHelpH4("Ungroup Objects", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the grouped Box.  All the segments are selected at once.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">UnGroup (Ctrl U)</span> tool.  The construction points show on the screen again and the box is no longer grouped.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' This is the only image in the sub. It is placed after both lists rather than between
		' them.
		sImageName = sImagePath + "tutorials\group1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 13. Group Objects")
		Call InsertHelpImageDivider(sBodyText)

	End Sub
	''' <summary>
	''' Opens the Transforming Objects group heading, shown only outside release mode. It then gives
	''' an explanatory row and one Align lesson, followed by figure 14 and a second, unnumbered
	''' image.
	''' </summary>
	Friend Sub PETutorialAlign(ByRef sBodyText As String)
		If Not gbReleaseMode Then Call InsertHelpH2("Transforming Objects", sBodyText)
		Call InsertHelpH3("Align Objects", sBodyText)
		Call InsertHelpRow("The <span class=""txt-dkgraybold"">Align</span> tool can be fun to learn.  The Align Tool requires you select one object or group of objects first.  The goal is to attach Box 2 to Box 1 so they are in horizontal numerical order.", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Select Box 2 and choose the <span class=""txt-dkgraybold"">Align (AL)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.  The selected points are now touching (Fig. 14).", sBodyText)
		' These two items add practice tasks after the main steps and before the closing
		' do-not-save step, so the closing step remains the last item of the list.
		Call AppendNumberedListItemHTML("Practice this tool lining up the rest of the boxes across the screen.", sBodyText)
		Call AppendNumberedListItemHTML("Clear the screen and open again and see if you can put them in order in a vertical line.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\align1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 14.  Align Objects")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\align2.png"
		' Like the second image in PETutorialSelecting, this caption has no number. It does not
		' advance the figure sequence, so the next sub resumes at figure 15.
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Align Objects")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' A single lesson with figures 15 and 16, placed back to back after the list, each followed by
	''' its own divider.
	''' </summary>
	Friend Sub PETutorialCopy(ByRef sBodyText As String)
		Call InsertHelpH3("Copy Objects", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Select Box 1 (Fig. 15).", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Copy Objects (CO)</span> tool.  A docker window will appear.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the number of copies and press <span class=""txt-dkgraybold"">APPLY</span>.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("Drag the cursor across the screen.  You will see the copies appear.", sBodyText)
		Call AppendNumberedListItemHTML("Release the <span class=""txt-dkbluebold"">CLICK</span> mouse button to place the new copies.", sBodyText)
		Call AppendNumberedListItemHTML("You may also <span class=""txt-dkgreenbold"">SNAP</span> to place the copies in a specific location.", sBodyText)
		Call AppendNumberedListItemHTML("All the copies will be exactly the same distance apart (Fig. 16).", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\copy1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 15.  Copy Objects")
		Call InsertHelpImageDivider(sBodyText)
		' The second copy image reuses the same caption title with the next figure number. The
		' list references it at the step stating that the copies are evenly spaced.
		sImageName = sImagePath + "tutorials\copy2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 16.  Copy Objects")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' Two H3 lessons in one sub, Rotate by Angle and Rotate by Units, instead of one H3 with H4
	''' subsections as in PETutorialMeasuring and PETutorialZooms. Each lesson reopens the example
	''' file and ends by clearing it. Together they cover figures 17 to 19.
	''' </summary>
	Friend Sub PETutorialRotate(ByRef sBodyText As String)
		Call InsertHelpH3("Rotate by Angle", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Drag a selection window around Box 3.  It should turn <span class=""txt-redbold"">RED</span>.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Rotate by Angle (RA)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkbluebold"">CLICK</span> corner of Box 3.", sBodyText)
		Call AppendNumberedListItemHTML("Select 45 degrees on the Rotate by Angle box.", sBodyText)
		Call AppendNumberedListItemHTML("Press the <span class=""txt-dkgraybold"">APPLY</span> button and Box 3 will rotate (Fig. 17).", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Figure 17 and its divider close the first rotate lesson before the second H3 begins.
		sImageName = sImagePath + "tutorials\rotateangle.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 17. Rotate by Angle")
		Call InsertHelpImageDivider(sBodyText)

		Call InsertHelpH3("Rotate by Units", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Draw a vertical line in the center of the screen and then select the line (Fig. 18).", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Rotate by Units (RU)</span> tool and read the <span class=""txt-dkgraybold"">COMMAND LINE</span>.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the pivot point (the top of the line in this example).", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the other end of the line.", sBodyText)
		' This is the only step in the module that quotes a sample amount in two unit systems,
		' inches and centimetres.
		Call AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the amount you want to pivot such as 4 inches (10 cm).", sBodyText)
		Call AppendNumberedListItemHTML("If you want the bottom point of the line to rotate to the <span class=""txt-dkgreenbold"">RIGHT</span>, select <span class=""txt-dkbluebold"">COUNTER CLOCKwise</span>.", sBodyText)
		Call AppendNumberedListItemHTML("If you want the bottom of the line to rotate to the <span class=""txt-dkbluebold"">CLICK</span>, select <span class=""txt-dkbluebold"">CLOCKwise</span>.", sBodyText)
		Call AppendNumberedListItemHTML("Press <span class=""txt-dkgraybold"">APPLY</span> and the line rotates (Fig. 19).", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Figures 18 and 19 both belong to the Rotate by Units lesson and are placed together
		' after its list.
		sImageName = sImagePath + "tutorials\rotateunits1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 18. Rotate by Units")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\rotateunits2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 19. Rotate by Units")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' A single lesson with figures 20 and 21. The list references figure 20 at the entry step and
	''' figure 21 at the apply step, and both images follow the list.
	''' </summary>
	Friend Sub PETutorialScale(ByRef sBodyText As String)
		Call InsertHelpH3("Scale", sBodyText)

		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Select Box 3.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Scale (SZ)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("Choose Grow and check the Proportional Box", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the Horizontal and Vertical Distance to scale (Fig. 20).", sBodyText)
		Call AppendNumberedListItemHTML("Press <span class=""txt-dkgraybold"">APPLY</span> and the selected objects get larger or smaller (Fig. 21).", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\scale1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 20.  Scale")
		Call InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath + "tutorials\scale2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 21.  Scale")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' Opens the Editing Objects group heading, again only outside release mode. The subs after
	''' this one add no group heading of their own, so when they are called in the order shown their
	''' lessons fall under this group in the output.
	''' </summary>
	Friend Sub PETutorialIntersect(ByRef sBodyText As String)
		If Not gbReleaseMode Then Call InsertHelpH2("Editing Objects", sBodyText)
		Call InsertHelpH3("Intersect", sBodyText)
		Call InsertHelpRow("<span class=""txt-dkgraybold"">Intersect (IN) </span>lengthens or shortens lines to a selected location.", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Draw a line across the center of the screen from edge to edge.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Intersect (IN)</span> tool and <span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical side of Box 1 (Fig. 22).", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the center line on the screen.  The <span class=""txt-dkgreenbold"">RIGHT</span> side of Box 1 lengthens to meet the center line.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the Intersect (IN) tool and <span class=""txt-dkbluebold"">CLICK</span> on the center line to the <span class=""txt-dkgreenbold"">RIGHT</span> of the vertical line now extending from Box 1 (Fig. 23).", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the vertical line extending down from Box 1.  The center line now ends at the vertical line of Box 1.", sBodyText)
		' This item states a general rule rather than an action, but as an appended list item it
		' still receives a step number like the others.
		Call AppendNumberedListItemHTML("When shortening a line, always <span class=""txt-dkbluebold"">CLICK</span> on the part of the line you want to keep.  Then <span class=""txt-dkbluebold"">CLICK</span> on the crossing line to which you want it to shorten.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' The lengthen and shorten figures, 22 and 23, are referenced at the start of their halves
		' of the single list above.
		sImageName = sImagePath + "tutorials\intersect1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 22.  Intersect - Lengthen")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\intersect2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 23.  Intersect - Shorten")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' One list covers both Locate Mid and Locate Points, followed by figures 24 and 25. The
	''' midpoint step here is the one PETutorialScissors depends on later.
	''' </summary>
	Friend Sub PETutorialLocate(ByRef sBodyText As String)
		Call InsertHelpH3("Locate Points", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Select one side of Box 1 (Fig. 24).", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Locate Mid (LM)</span> tool.  A point appears in the middle of the selected line.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> a line from Box 1 to Box 2 and then select the line.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Locate Points (LP)</span> tool and <span class=""txt-dkgreenbold"">SNAP</span> to the end of the line you wish to measure from.  A docker window will appear (Fig. 25).", sBodyText)
		Call AppendNumberedListItemHTML("Choose Single Point, <span class=""txt-dkgraybold"">ENTER</span> the distance for the point and press <span class=""txt-dkgraybold"">APPLY</span>.", sBodyText)
		Call AppendNumberedListItemHTML("A point is placed the specified distance from the <span class=""txt-dkgreenbold"">SNAP</span> point.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\locate1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 24.  Locate Points")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\locate2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 25.  Locate Points")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' A single list followed by figure 26, the only image in this sub.
	''' </summary>
	Friend Sub PETutorialMirror(ByRef sBodyText As String)
		Call InsertHelpH3("Mirror Objects", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Select Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Mirror (MI)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical line of Box 1.  A mirror image appears (Fig. 26).", sBodyText)
		Call AppendNumberedListItemHTML("The mirror line is removed from the drawing.", sBodyText)
		Call AppendNumberedListItemHTML("You may mirror to the left or right side or up and down.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\mirror1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 26. Mirror Objects")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' Two H4 lessons under one H3. The first list opens and clears the example file, while the
	''' second starts straight from the Move Point tool without reopening it. Figure 27 follows the
	''' first list, and figures 28 and 29 follow the second.
	''' </summary>
	Friend Sub PETutorialMovePoint(ByRef sBodyText As String)
		Call InsertHelpH3("Move Points", sBodyText)
		Call InsertHelpH4("To move a point shared by more than one object:", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Move Point (MP)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor to the desired location and <span class=""txt-dkbluebold"">CLICK</span> to move the point.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Move Point (MP)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2 (Fig. 27).", sBodyText)
		Call AppendNumberedListItemHTML("Move the cursor close to the upper <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 3.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to move the point.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Placed before the second H4, so figure 27 stays with the shared-point lesson it
		' illustrates.
		sImageName = sImagePath + "tutorials\movepoint1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 27.  Move Shared Points")
		Call InsertHelpImageDivider(sBodyText)

		Call InsertHelpH4("To move one point on one object:", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Move Point (MP)</span> tool from the Tools menu or top toolbar.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical line on Box 1 (Fig. 28).", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkbluebold"">CLICK</span> corner of Box 4 (Fig. 29).", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Both one-point figures follow the second list, in the same order as their references in
		' its steps.
		sImageName = sImagePath + "tutorials\movepoint2.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 28.  Move One Point")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\movepoint3.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 29.  Move One Point")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' A single lesson with one list and figure 30.
	''' </summary>
	Friend Sub PETutorialOffset(ByRef sBodyText As String)
		Call InsertHelpH3("Offset Objects", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> a line between Boxes 1 and 2.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Offset (OF)</span> tool.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the offset distance on the docker and press <span class=""txt-dkgraybold"">APPLY</span> (Fig. 30).", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line and then <span class=""txt-dkbluebold"">CLICK</span> below the line to Offset a duplicate line.", sBodyText)
		' This text names step 4, which is the fourth item appended in this list (the distance
		' entry). Adding or removing an item above it leaves this text pointing at a different
		' step.
		Call AppendNumberedListItemHTML("Continue offsetting lines by pressing the <span class=""txt-dkgraybold"">SPACE BAR</span> and repeating step 4.", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		sImageName = sImagePath + "tutorials\offset.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 30.  Offset Objects")
		Call InsertHelpImageDivider(sBodyText)
	End Sub
	''' <summary>
	''' The last lesson in the module, with figures 31 and 32. It uses Locate Midpoint, taught in
	''' PETutorialLocate, to place the point where the line is cut.
	''' </summary>
	Friend Sub PETutorialScissors(ByRef sBodyText As String)
		Call InsertHelpH3("Scissors", sBodyText)
		Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PETUTORIAL.LAS</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
		Call AppendNumberedListItemHTML("Draw a line from Box 1 to Box 2 (Fig. 31).", sBodyText)
		Call AppendNumberedListItemHTML("Select the line and then choose <span class=""txt-dkgraybold"">Locate Midpoint (LM)</span>.", sBodyText)
		Call AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Scissors (BR)</span> and <span class=""txt-dkbluebold"">CLICK</span> on the line.  (The line will not turn red in Scissors).", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the midpoint that was just placed.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the midpoint again and do not move the cursor.", sBodyText)
		Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line to select it.  It is now two segments instead of one broken exactly in the middle (Fig. 32).", sBodyText)
		Call AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
		Call EndNumberedListRowHTML(sBodyText)

		' Figure 31 is followed by a divider as usual before the final image.
		sImageName = sImagePath + "tutorials\scissors1.png"
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 31. Scissors")
		Call InsertHelpImageDivider(sBodyText)

		sImageName = sImagePath + "tutorials\scissors2.png"
		' No divider is added after this final image, so this sub's output ends with the image and
		' its caption.
		Call PlaceArticleImageBelow(sBodyText, sImageName, "Figure 32. Scissors")
	End Sub
End Module
