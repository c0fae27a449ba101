''' <summary>
''' Builds the Yardage Calculator and print-screen help pages as HTML. The text helpers append to a
''' string passed ByRef. The image helpers always append to the module-level sBodyText. The
''' generators therefore reset that field and pass it to the section builders, so text and
''' screenshots land in one string in the right order.
''' </summary>
Module modYCHelp

	''' <summary>
	''' The page being built. The image helpers always append here, whatever string a caller hands
	''' to the section builders, so each generator must clear it before starting.
	''' </summary>
	Private sBodyText As String
	''' <summary>
	''' Scratch holder for the next image path. It is set just before each placement call and means
	''' nothing after that call.
	''' </summary>
	Private sImageName As String
	''' <summary>
	''' GeneratePrintScreenHelpHTML spells out the same stylesheet path literally, so the two must
	''' be kept matching.
	''' </summary>
	Private ReadOnly sCSSFile As String = "css\help.css"
	''' <summary>
	''' The column span passed to the bullet-list helpers. Both image helpers hard-code colspan="3",
	''' so changing this value means changing those strings as well.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' ReadOnly module fields are computed once, on first use of the module, from gsSystemPath as
    ''' it is at that moment. gsSystemPath must be set before anything here is touched, and a later
    ''' change to it is not seen by these paths.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\YCHelp\"
    ''' <summary>
    ''' The print topics in GetHelpItem take their images from this folder.
    ''' GeneratePrintScreenHelpHTML uses a local path of its own instead.
    ''' </summary>
    Private ReadOnly sPrintImagePath As String = gsSystemPath & "\Help\Images\PrintHelp\"

    ''' <summary>
    ''' Builds the page for one help topic and replaces gsHelpHTML with it. Both forms of "Yardage
    ''' Calculator" give the full step-by-step page. Every other value is passed to GetHelpItem.
    ''' </summary>
    Friend Sub GenerateYCHelpHTML(sHelpItem As String)

		' The module field keeps its value between calls. Without this reset, the previous page
		' would be written ahead of this one.
		sBodyText = String.Empty

		' Failures are reported through GeneralError and not rethrown. The file is opened only
		' after the whole body is built, so a failure while building leaves the previous
		' gsHelpHTML as it was.
		Try

			' The head is appended before anything else, because every later helper appends after
			' whatever is already in the string. The title literal is repeated in the table
			' heading call below, so renaming the page means changing both. sCSSFile is a relative
			' path, so the browser resolves it against the folder the written page sits in.
			InsertHTMLHeadHTML("Yardage Calculator Help", sCSSFile, sBodyText)
			' The logo is placed only when gbReleaseMode is set. The rest of the page is the same
			' either way.
			If gbReleaseMode Then PlaceLogoImageHTML(sBodyText)

			' Every row appended from here on lands between this heading and EndHTMLTableHTML.
			' That includes rows from the text helpers and from the image helpers. The image
			' helpers write colspan="3" literally, so this heading and the list rows only line up
			' with the images while sColSpan stays "3".
			InsertTableHeadingHTML("Yardage Calculator Help", gsBlueDivider, sColSpan, sBodyText)
			' Select Case compares the whole string, so the label padded with three trailing
			' spaces needs its own entry. Any other spacing or spelling goes to GetHelpItem
			' instead.
			Select Case sHelpItem
				' GetHelpItem is not called on this branch, so the page gets no H1 repeating the
				' topic name. YCSteps supplies its own intro row and numbered step headings
				' instead. For example, "Yardage Calculator" and "Yardage Calculator   " both land
				' here. "yardage calculator" reaches Case Else unless Option Compare Text is set,
				' because the default Binary comparison is case-sensitive.
				Case "Yardage Calculator", "Yardage Calculator   "
					' The module field is passed ByRef, so the text appended inside YCSteps and
					' the images appended by PlaceHelpImageBelow go into the same string.
					YCSteps(sBodyText)

				' Every other string is handled here: the print topics, the other yardage topics,
				' and strings that match nothing at all. GetHelpItem alone chooses between a topic
				' page and the fallback message.
				Case Else
					' The module field is handed over ByRef, so the rows GetHelpItem passes to the
					' text helpers and the rows PlaceHelpImageBelow appends to the field build one
					' string, in the order of the calls.
					GetHelpItem(sHelpItem, sBodyText)
			End Select

			' Every topic row is a <tr> element, so all of them must be appended before the table
			' is ended and the footer is added.
			EndHTMLTableHTML(sBodyText)
            ' The body comes first here and the divider second. That is the reverse of the other
            ' helpers, which take sBodyText last, so take care when editing this call. Because it
            ' follows EndHTMLTableHTML, the footer sits outside the topic table.
            InsertHelpFooterHTML(sBodyText, gsGrayDivider)
            ' The string is complete after this call, and nothing else is added before the write.
            ' If any earlier step throws, control jumps to the Catch, and both this call and the
            ' file write are skipped.
            EndHTMLDoc(sBodyText)

			'write text
			Using sw As New IO.StreamWriter(gsHelpHTML, False)
				' The writer was opened with append set to False, so each call replaces the file
				' instead of adding to it.
				sw.WriteLine(sBodyText)
			End Using

		Catch ex As Exception
			' The name of this method, passed so the error report shows where the failure
			' happened.
			Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			' The Sub ends normally once this returns, so the caller gets no signal that
			' gsHelpHTML was left unchanged. Only the method name and the exception are passed on.
			GeneralError(sMod, ex)
		End Try

	End Sub

	''' <summary>
	''' Appends the seven numbered steps of the Yardage Calculator walkthrough. Text goes into the
	''' parameter and screenshots go into the module-level sBodyText. They only interleave in the
	''' right order when the caller passes the module field itself, as GenerateYCHelpHTML does. No
	''' file is written here.
	''' </summary>
	Friend Sub YCSteps(ByRef sBodyText As String)

		' On this path no H1 comes before this row. The same intro literal opens YCStepsBook as a
		' separate copy, so editing one leaves the other as it was.
		InsertHelpRow("The PatternMaster Yardage Calculator provides the means to position patterns on a fabric rectangle of chosen width such that the length of the fabric can be calculated.  The layouts can be printed full size and the patterns cut out or the layout can be printed Fit to Paper to use as a shopping and cutting guide. ", sBodyText)

		' Every step follows the same order: an H1, one bullet-list row, the closing of that row,
		' then the screenshots. The order matters because the list helpers and the image helper
		' all add whole table rows to the same string, and a row must not start inside an open
		' list.
		InsertHelpH1("Step 1: Open Patterns", sBodyText)
		' sColSpan is passed so the list cell spans the same three columns as the image rows,
		' whose colspan is written literally in the image helpers.
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' GetArrowColor is called again for each bullet, and its result is passed straight to the
		' helper without being stored here. In a VB string literal a doubled quote yields a single
		' quote character, so each class attribute reaches the page correctly quoted.
		AppendBulletItemHTMLArrow(GetArrowColor, "After saving your style in PatternMaster Style Editor, the <span class=""textHelpLabel"">SAVE NEXT</span> screen will appear.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Choose open patterns in Yardage Calculator on the <span class=""textHelpLabel"">SAVE NEXT</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will already be grouped and ready to lay.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span <span class=""textHelpLabel"">Always rotate patterns 90 degrees on Open</span> on the <span class=""textHelpLabel"">SYSTEM SETTINGS</span> screen or checked <span <span class=""textHelpLabel"">Rotate 90</span> on the Open Files toolbar, the patterns will rotate 90 degrees upon opening.", sBodyText)
		' The list row must be closed before the screenshots, because each image is added as a row
		' of its own.
		EndBulletListRowHTML(sBodyText)

		' This plain row comes after the closed list and before all four Step 1 images. It
		' therefore shows above the screenshots, including the video screenshot it describes,
		' rather than as a bullet.
		InsertHelpRow("To view the Yardage Calculator tutorial video, click <span class=""textHelpLabel"">VIDEOS</span> tab on the <span class=""textHelpLabel"">HELP CENTER</span> screen.", sBodyText)

		' If this file is missing, only the screenshot drops out of the page and no error is
		' raised.
		sImageName = sImagePath & "YCSaveNext.png"
		' The field is set and then passed by value as the path. PlaceHelpImageBelow reads only
		' its own parameter, which hides the module field of the same name. Reassigning sImageName
		' on the next line therefore cannot change rows already written.
		PlaceHelpImageBelow(sImageName, "Open From Save Next screen")

		' The four Step 1 images appear in the order of these calls. Each image that exists brings
		' its own divider row, image row and caption row, so no divider is needed between them
		' here.
		sImageName = sImagePath & "YCRotateSetting.png"
		PlaceHelpImageBelow(sImageName, "Always Rotate 90 degrees Setting")

		sImageName = sImagePath & "YCPatterns.png"
		PlaceHelpImageBelow(sImageName, "Patterns to Lay")

		sImageName = sImagePath & "YCVideo.png"
		' This is the last image of Step 1. The divider that follows is written unconditionally,
		' so it appears even when none of the four files exist.
		PlaceHelpImageBelow(sImageName, "Yardage Calculator Videos")

		' Separates one step from the next. PlaceHelpImageBelow already puts its own divider above
		' each image.
		InsertHelpImageDivider(sBodyText)
		' Steps 2 to 7 each begin with InsertHelpImageDivider because the step before them ended
		' on images. Step 1 has none because it follows the intro row directly.
		InsertHelpH1("Step 2:  Layout Setup", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' The Step 2 bullets are a separate copy of the "Layout Setup" topic text in GetHelpItem
		' and of the setup section in YCStepsBook. A wording change has to be made in each place
		' to keep the pages the same.
		AppendBulletItemHTMLArrow(GetArrowColor, "Choose Layout Setup from the Setup menu or top toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Enter the fabric width in either decimal inches or centimeters.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Change the goal length, if desired.  A goal length greater than 0 must be entered.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The goal length can be used to indicate fabric yardage available if you want to determine if a particular style can be laid on yardage that you already have. ", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Enter the top and bottom selvage widths, if desired.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Select the type of spread - flat or folded. Flat goods are laid without being folded.  The selvage will be visible on both sides of the fabric width.  Folded  goods are folded lengthwise down the center.  The selvages are seen only on one side of the fabric width.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Once satisfied with the layout setup, press the <span class=""textHelpLabel"">APPLY</span> button. A rectangle will be drawn to the specified length and width.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "A <span class=""textRedBold"">RED</span> line on the <span class=""textHelpLabel"">RIGHT</span> side of the fabric rectangle will indicate the current length.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "You can change the fabric width and spread type after laying the patterns to determine which fabric width is more suitable.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' YCSetup.png and YCRectangle.png are also read by the "Layout Setup" topic, with
		' different captions. Replacing either file changes both pages.
		sImageName = sImagePath & "YCSetup.png"
		PlaceHelpImageBelow(sImageName, "Yardage Layout Setup")

		sImageName = sImagePath & "YCRectangle.png"
		' The caption "Yardage Layout" is used again for YCSelect.png in Step 3. Captions are
		' plain strings passed with each call and are not looked up from the file name.
		PlaceHelpImageBelow(sImageName, "Yardage Layout")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH1("Step 3:  Place Patterns", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more patterns and move them to the fabric rectangle.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "To select a single pattern, click on the piece with the left mouse button.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The pattern will change to the color <span class=""textRedBold"">RED</span> to indicate that it is selected.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Hold the <span class=""textHelpLabel"">LEFT</span> mouse button down and drag the pattern into the rectangle and position as desired.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Use the Placement tools to flip, rotate, and copy as needed.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Step 3 places two images. The second, YCTools.png, is the same file used by the
		' "Placement Tools" topic and by YCStepsBook.
		sImageName = sImagePath & "YCSelect.png"
		PlaceHelpImageBelow(sImageName, "Yardage Layout")

		sImageName = sImagePath & "YCTools.png"
		PlaceHelpImageBelow(sImageName, "Placement Tools")

		InsertHelpImageDivider(sBodyText)
		' The four image names in this step match the "Calculate Yardage" topic in GetHelpItem, in
		' the same order and with the same captions, so both pages show the same screenshots.
		InsertHelpH1("Step 4:  Calculating Yardage", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "To calculate the current layout length, press the <span class=""textHelpLabel"">CALCULATE</span> button on the toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""textRedBold"">RED</span> line on the right side of the fabric rectangle will move to reflect the position of the right most pattern piece in the layout.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The current length will be displayed in both inches and centimeters and yards and meters on the <span class=""textHelpLabel"">STATUS BAR</span> at the bottom of the screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "To increase the length of the layout, place additional patterns to the <span class=""textHelpLabel"">RIGHT</span> of the <span class=""textRedBold"">RED</span> line.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">CALCULATE</span> again to move the <span class=""textRedBold"">RED</span> line to the right of the right most patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' The toolbar image comes first, ahead of the before and after pair, matching the order in
		' which the bullets above describe pressing the button and then watching the line move.
		sImageName = sImagePath & "YCToolbarCalc.png"
		PlaceHelpImageBelow(sImageName, "Calculate on Toolbar")

		sImageName = sImagePath & "YCCalcBefore.png"
		PlaceHelpImageBelow(sImageName, "Calculate Before")

		sImageName = sImagePath & "YCCalcAfter.png"
		PlaceHelpImageBelow(sImageName, "Calculate After")

		sImageName = sImagePath & "YCCalcStatus.png"
		PlaceHelpImageBelow(sImageName, "Status Bar")

		InsertHelpImageDivider(sBodyText)
		' This step's third image, YCSave.png, is captioned "Saved Layout" here but "Save Screen"
		' in GetHelpItem and YCStepsBook. The caption follows the call, not the file.
		InsertHelpH1("Step 5:  Saving the Layout", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "To save the layout, choose <span class=""textHelpLabel"">SAVE</span> from the File menu or top toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The current length and width will be printed below the fabric rectangle and the <span class=""textHelpLabel"">SAVE LAYOUT</span> box will appear.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Type in a name for the layout OR choose one of the existing layouts in the list to replace and press the <span class=""textHelpLabel"">SAVE</span> button to save it.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' YCFileSave.png is read by YCSteps and by the "Save Layout" topic. YCStepsBook reads a
		' file named FileSave.png for the same caption.
		sImageName = sImagePath & "YCFileSave.png"
		PlaceHelpImageBelow(sImageName, "Save on File Menu")

		sImageName = sImagePath & "YCSaveLayout.png"
		PlaceHelpImageBelow(sImageName, "Save Layout Screen")

		sImageName = sImagePath & "YCSave.png"
		PlaceHelpImageBelow(sImageName, "Saved Layout")

		InsertHelpImageDivider(sBodyText)
		' Step 6 has three bullets and two images. The images are the last two placed by the "Save
		' Layout Details" topic, which also places YCLayoutDetails.png before them.
		InsertHelpH1("Step 6:  Save Layout Details to Style Record", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "After saving the layout, you can choose to save the layout details (length, width, selvages, and spread type) to an existing style record.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "To save the layout details, select the name of the existing style and press <span class=""textHelpLabel"">SAVE</span> on the <span class=""textHelpLabel"">SAVE TO STYLE</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Style names will appear in all caps in the list.  Layouts that have been saved for each style will appear indented below the style name.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Each image call only appends when its file exists, so a step whose screenshots are all
		' missing still shows its heading and bullets, followed directly by the next step's
		' divider.
		sImageName = sImagePath & "YCSaveStyle.png"
		PlaceHelpImageBelow(sImageName, "Save to Style")

		sImageName = sImagePath & "YCLayoutsSaved.png"
		PlaceHelpImageBelow(sImageName, "Layouts Saved with Style")

		InsertHelpImageDivider(sBodyText)
		' Step 7 is the last section. No divider follows its images, because GenerateYCHelpHTML
		' ends the table as soon as YCSteps returns.
		InsertHelpH1("Step 7:  Printing the Layout", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "To print the layout, choose <span class=""textHelpLabel"">PRINT/PLOT</span> from the File menu or <span class=""textHelpLabel"">PRINT</span> on the top toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "The current length will be printed below the fabric rectangle and the PatternMaster print screen will appear.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "Print the layout in full, half, quarter scale, or fit to paper as desired.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor, "See the help sections on <span class=""textHelpLabel"">PRINTING</span> for detailed information about the PatternMaster Print screen features.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "YCFileMenuPrint.png"
		PlaceHelpImageBelow(sImageName, "Print/Plot on File Menu")

		sImageName = sImagePath & "YCPrint.png"
		' This is the final append made by YCSteps. Control goes back to GenerateYCHelpHTML, which
		' closes the table, adds the footer and only then writes the file.
		PlaceHelpImageBelow(sImageName, "Print Screen")

	End Sub

	''' <summary>
	''' The heading is the topic name exactly as passed, and it is written before any matching. An
	''' unknown name still gets its own heading, followed by the "select a help item" message.
	''' Yardage topics take images from sImagePath, and print topics take them from sPrintImagePath.
	''' </summary>
	Friend Sub GetHelpItem(sHelpItem As String, ByRef sBodyText As String)

		' Clears the scratch path so that nothing from an earlier page is carried into this one.
		sImageName = ""

		' This heading is written before the Select Case, so a matched topic and the fallback both
		' start with it. For example, "Line Width" gets this heading, one row and three images.
		' "Line width" gets the same heading text as passed, followed by the fallback message,
		' unless Option Compare Text is in effect.
		InsertHelpH1(sHelpItem, sBodyText)

		' VB Select Case never falls through. A topic gets only the content of the first Case it
		' matches, and a string listed in two Cases would only ever reach the earlier one.
		Select Case sHelpItem
			' List topics open the bullet row, add the items, close it, and then place the images.
			' The images must come after EndBulletListRowHTML because each image is a whole table
			' row.
			Case "Open Files"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "If you chose <span class=""textHelpLabel"">YARDAGE CALCULATOR</span> from the <span class=""textHelpLabel"">HOME</span> screen, the Yardage Calculator will open with no patterns to lay.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span <span class=""textHelpLabel"">OPEN</span> from the File menu or top toolbar to open the files with the patterns to lay.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "If you saved the style in Style Editor, the pattern files will be in the <span class=""textHelpLabel"">PATTERNS</span> folder for the type of garment (Blouses, Dresses, etc.).", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span <span class=""textHelpLabel"">MERGE</span> from the File menu or top toolbar to merge multiple files together to create a complete layout for the style.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span <span class=""textHelpLabel"">Always rotate patterns 90 degrees on Open</span> on the System Settings screen or checked <span <span class=""textHelpLabel"">Rotate 90</span> on the Open Files toolbar, the patterns will rotate 90 degrees upon opening.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Group any ungrouped patterns prior to setting up the layout.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' YCOpen.png is used by this topic only. Neither walkthrough places it.
				sImageName = sImagePath & "YCOpen.png"
				PlaceHelpImageBelow(sImageName, "Open Files Screen")

			' This topic starts with three plain rows before its bullet list, so the explanatory
			' paragraphs sit above the numbered-sounding steps rather than among them.
			Case "Group Patterns"
				InsertHelpRow("Patterns must be grouped in such a manner that all objects creating the pattern can be selected and moved or rotated together.  Pattern files edited in the Pattern Master Pattern Editor may not have been grouped prior to saving the file.", sBodyText)
				InsertHelpRow("You can tell that a pattern is not grouped if the <span class=""textHelpLabel"">construction points (tiny x marks)</span> are still visible.  Use the <span class=""textHelpLabel"">GROUP</span> command to ""group"" each pattern one at a time.", sBodyText)
				InsertHelpRow("If you opened a file edited in the Pattern Editor, you may have stray lines or arcs not associated with any pattern.  These stray objects must be deleted before continuing.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To select the pattern to be grouped, hold down the <span class=""textHelpLabel"">LEFT</span> mouse button and drag the mouse to draw a selection window.  Selected objects will highlight in <span class=""textRedBold"">RED</span>.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "If you selected objects from another pattern, click with the <span class=""textHelpLabel"">LEFT</span> mouse button anywhere in the drawing screen to deselect and then try the selection again.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">GROUP</span> button in the menu or top toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "If you grouped a pattern incorrectly, click on the pattern to select it.  choose the <span class=""textHelpLabel"">UNGROUP</span> command.  Regroup the pattern according to the above steps.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Once the pattern is grouped, the construction points (tiny x on each line and arc) will no longer be visible.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Repeat steps 1 through 3 for all patterns in the drawing.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Once all of the pattern have been grouped, you are ready to proceed with set up.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCGroup.png"
				PlaceHelpImageBelow(sImageName, "Group Patterns")

			' These nine bullets almost match Step 2 of YCSteps and the setup section of
			' YCStepsBook, but each is a separate literal. Changing one leaves the others as they
			' are.
			Case "Layout Setup"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">LAYOUT SETUP</span> from the <span class=""textHelpLabel"">SETUP</span> menu or top toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter the fabric width in either decimal inches or centimeters.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Change the goal length, if desired.  A goal length greater than 0 <span class=""textHelpLabel"">MUST</span> be entered.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The goal length can be used to indicate fabric yardage available if you want to determine if a particular style can be laid on yardage that you already have.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter the top and bottom selvage widths, if desired.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the type of spread - flat or folded. Flat goods are laid without being folded.  The selvage will be visible on both sides of the fabric width.  Folded  goods are folded lengthwise down the center.  The selvages are seen only on one side of the fabric width.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Once satisfied with the layout setup, press the <span class=""textHelpLabel"">APPLY</span> button.  A rectangle will be drawn to the specified length and width.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "A <span class="" textRedBold"">RED</span> line on the right side of the fabric rectangle will indicate the current length.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "You can change the fabric width and spread type after laying the patterns to determine which fabric width Is more suitable.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCSetup.png"
				PlaceHelpImageBelow(sImageName, "Layout Setup Screen")
				sImageName = sImagePath & "YCRectangle.png"
				PlaceHelpImageBelow(sImageName, "Fabric Rectangle")

			' This topic has fifteen bullets and one image. The same screenshot,
			' YCStripesCreate.png, appears in YCStepsBook under the caption "Create
			' Stripes/Plaids".
			Case "Stripes/Plaids"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To create stripes and plaids that will be visible in the fabric rectangle, choose <span class=""textHelpLabel"">STRIPE/PLAID SETUP</span> from the <span class=""textHelpLabel"">SETUP</span> drop down menu.  The Create Stripes/Plaids screen will appear.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name For the stripe/plaid in the text box.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "View the fabric unfolded with the cut edge at the top and bottom and the selvage edges at the right and left.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter the <span class=""textHelpLabel"">WIDTH</span> of one repeat measured from the <span class=""textHelpLabel"">LEFT</span> selvage edge of the fabric.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Include the selvage in the measurement and enter the <span class=""textHelpLabel"">LENGTH</span> of one repeat measured from the <span class=""textHelpLabel"">TOP</span> cut edge of the fabric.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Carefully measure each vertical stripe from the <span class=""textHelpLabel"">LEFT</span> selvage edge.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Carefully measure each horizontal stripe from the <span class=""textHelpLabel"">TOP</span> cut edge.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter the appropriate measurements in the Vertical and Horizontal setups.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Measure the least number of stripes needed to create the representation.  The greater the number of stripes, the more busy and more difficult it will be to see the patterns on the layout.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To see a preview of the stripe or plaid, press the <span class=""textHelpLabel"">PREVIEW</span> button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To save the new Stripe/Plaid, press the <span class=""textHelpLabel"">SAVE</span> button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To load an existing stripe or plaid, make a selection from the list box and press the <span class=""textHelpLabel"">OPEN</span> button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To edit the stripe or plaid, load the Stripe/Plaid, make the desired changes and press the <span class=""textHelpLabel"">SAVE</span> button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To clear the screen, press the <span class=""textHelpLabel"">NEW</span> button.  This command CANNOT be undone. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To delete a stripe or a plaid record, highlight the name in the list box and press the <span class=""textHelpLabel"">DELETE</span> button.  This command CANNOT be undone.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The caption here is singular, "Create Stripe/Plaid", while YCStepsBook uses a
				' plural caption for the same file.
				sImageName = sImagePath & "YCStripesCreate.png"
				PlaceHelpImageBelow(sImageName, "Create Stripe/Plaid")

			' "Stripes/Plaids" and "Show Stripes/Plaids" are separate exact strings. Select Case
			' compares whole strings, so neither one matches the other's Case.
			Case "Show Stripes/Plaids"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To show a stripe/plaid in the current fabric rectangle, choose <span class=""textHelpLabel"">SHOW STRIPE/PLAID</span> from the <span class=""textHelpLabel"">LAYOUT</span> menu or top toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired Stripe/Plaid from the list box and press <span class=""textHelpLabel"">APPLY</span>.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Use the placement tools and zooms to match patterns along stripe or plaid lines.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCStripesShow.png"
				PlaceHelpImageBelow(sImageName, "Select Stripe/Plaid")
				sImageName = sImagePath & "YCStripes.png"
				PlaceHelpImageBelow(sImageName, "Show Stripe/Plaid")

			' The intro row is placed before the list is opened, so it is shown as a plain
			' paragraph and not as the first bullet.
			Case "Placement Tools"
				InsertHelpRow("The placement tools can be used to arrange patterns inside the fabric rectangle to minimize fabric waste.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">FLIP HORIZONTAL</span> and <span class=""textHelpLabel"">FLIP VERTICAL</span> place the selected pattern right side up or up side down around a horizontal or vertical axis.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">ROTATE</span> rotates the selected pattern 45 degrees at a time.  This allows pattern pieces to be placed on the bias, If desired.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">COPY</span> makes one copy of the selected pattern and offsets it slightly from the original.  You can move, flip, and rotate any copy.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To delete a pattern, click on the pattern to select it and press the <span class=""textHelpLabel"">DELETE</span> key.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Use <span class=""textHelpLabel"">ZOOM ALL</span> to view the entire layout and <span class=""textHelpLabel"">ZOOM WINDOW</span> to magnify a portion of the layout.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCTools.png"
				PlaceHelpImageBelow(sImageName, "Placement Tools")

			' This topic's fourth bullet joins two sentences that YCSteps keeps as two separate
			' bullets. The images that follow are the same four files as Step 4.
			Case "Calculate Yardage"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To calculate the current layout length, press the <span Class=""textHelpLabel"">CALCULATE</span> button on the toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The <span Class=""textRedBold"">RED</span> line on the right side of the fabric rectangle will move to reflect the position of the right most pattern piece in the layout.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The current length will be displayed in both inches and centimeters and yards and meters on the <span Class=""textHelpLabel"">STATUS BAR</span> at the bottom of the screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To increase the length of the layout, place additional patterns to the <span Class=""textHelpLabel"">RIGHT</span> of the <span Class=""textRedBold"">RED</span> line.  Press <span Class=""textHelpLabel"">CALCULATE</span> again to move the <span Class=""textRedBold"">RED</span> line to the right of the right most patterns.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The calls below reuse the module field for each path in turn. Only the value at
				' the moment of each call matters, so these four lines can be reordered freely to
				' reorder the screenshots.
				sImageName = sImagePath & "YCToolbarCalc.png"
				PlaceHelpImageBelow(sImageName, "Calculate on Toolbar")
				sImageName = sImagePath & "YCCalcBefore.png"
				PlaceHelpImageBelow(sImageName, "Calculate Before")
				sImageName = sImagePath & "YCCalcAfter.png"
				PlaceHelpImageBelow(sImageName, "Calculate After")
				sImageName = sImagePath & "YCCalcStatus.png"
				PlaceHelpImageBelow(sImageName, "Status Bar")

			' Text is added through six bullets and a single screenshot. YCStepsBook places the
			' same YCText.png file under the same caption.
			Case "Place Text"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To add text to the layout, choose <span class=""textHelpLabel"">TEXT EDITOR</span> from the <span class=""textHelpLabel"">LAYOUT</span> menu or the top toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Click down With the <span class=""textHelpLabel"">LEFT</span> mouse button to indicate the insertion point for the text.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Enter the desired text and text properties and press <span class=""textHelpLabel"">APPLY</span>.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To add text to a pattern, select and ungroup it.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select and drag the text inside the pattern.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select and regroup the pattern.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCText.png"
				PlaceHelpImageBelow(sImageName, "Text Editor")

			' YCLayout.png sits between the menu and dialog images here. It is also the first
			' image of "Print Layout", and YCStepsBook places it twice.
			Case "Save Layout"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To save the layout, choose <span class=""textHelpLabel"">SAVE</span> on the <span class=""textHelpLabel"">FILE</span> menu or top toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The current layout will be printed on the bottom of the fabric rectangle and the <span class=""textHelpLabel"">SAVE LAYOUT</span> dialog box will appear.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Type a name for the layout or choose one of the existing layouts in the list to replace and press the <span class=""textHelpLabel"">SAVE</span> button to save it.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The layout will be saved in the <span class=""textHelpLabel"">LAYOUTS</span> folder for your PatternMaster program.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCFileSave.png"
				PlaceHelpImageBelow(sImageName, "Save on File Menu")
				sImageName = sImagePath & "YCLayout.png"
				PlaceHelpImageBelow(sImageName, "Finished Layout")
				sImageName = sImagePath & "YCSave.png"
				PlaceHelpImageBelow(sImageName, "Save Screen")

			' This topic has six bullets and three images. The first image, YCLayoutDetails.png,
			' appears again in "View/Save Layout Details" with the caption "Select Style".
			Case "Save Layout Details"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "After saving the layout, you can choose to save the layout details (length, width, selvages, and spread type) to an existing style record.  choose YES to save the layout details.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The current yardage details will be displayed.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select a garment type from the drop down box to view only styles for that garment type.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Add a swatch and fabric description, if desired.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To save the layout details, select the name of the existing style and press <span class=""textHelpLabel"">SAVE</span> on the <span class=""textHelpLabel"">SAVE TO STYLE</span> screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Style names will appear in all caps in the list.  Layouts that have been saved for each style will appear indented below the style name.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCLayoutDetails.png"
				PlaceHelpImageBelow(sImageName, "Edit Layout Details")
				sImageName = sImagePath & "YCSaveStyle.png"
				PlaceHelpImageBelow(sImageName, "Save to Style")
				sImageName = sImagePath & "YCLayoutsSaved.png"
				PlaceHelpImageBelow(sImageName, "Layouts Saved with Style")

			' This topic has ten bullets and four images. The last two images are YCDetails.png
			' and YCSummary.png, while YCStepsBook reads YardageDetails.png and YardageSummary.png
			' for the same captions.
			Case "View/Save Layout Details"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To view or update details of existing layouts, choose <span class=""textHelpLabel"">VIEW SAVE LAYOUT DETAILS</span> from the <span class=""textHelpLabel"">FILE</span> menu.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the layout to view from the list on the left.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Style names will appear in all caps in the list.  Layouts that have been saved for each style will appear indented below the style name.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The current yardage details will be displayed.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select a garment type from the drop down box to view only styles for that garment type.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Add/delete swatch and fabric description as desired and press Save.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Your yardage details will be saved for that style.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Saved layouts can also be viewed with the style in the Style Catalog screen in Style Editor.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Swatches and fabric descriptions can also be edited in Style Catalog in the StyleEditor.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The yardage summary can be viewed and printed in the Style Catalog screen in Style Editor.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCFileMenuSaveDetails.png"
				PlaceHelpImageBelow(sImageName, "View/Save Details on File Menu")
				sImageName = sImagePath & "YCLayoutDetails.png"
				PlaceHelpImageBelow(sImageName, "Select Style")
				sImageName = sImagePath & "YCDetails.png"
				PlaceHelpImageBelow(sImageName, "Yardage Details in Style Catalog")
				sImageName = sImagePath & "YCSummary.png"
				PlaceHelpImageBelow(sImageName, "Yardage Summary in Style Catalog")

			' This is the shortest yardage topic, with two bullets and two images. Its file names
			' appear nowhere else in this module.
			Case "RePrint Layout"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reprint the layout, choose the RePrint command from the File menu.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the layout from the list and press the Print button on the toolbar.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCFileRePrint.png"
				PlaceHelpImageBelow(sImageName, "Reprint on File Menu")
				sImageName = sImagePath & "YCRePrint.png"
				PlaceHelpImageBelow(sImageName, "RePrint Layout Screen")

			' Both images here are also used elsewhere: YCLayout.png by "Save Layout", and
			' YCPrint.png by Step 7 of YCSteps and by YCStepsBook.
			Case "Print Layout"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To print the layout, choose <span class=""textHelpLabel"">PRINT/PLOT</span> from the <span class=""textHelpLabel"">FILE</span> menu or top toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The current layout details will be printed on the bottom of the fabric rectangle and the PatternMaster print screen will appear.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Print the layout in full, half, quarter scale, or fit to paper as desired.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "See the help items on printing for detailed information about the PatternMaster Print screen features.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sImagePath & "YCLayout.png"
				PlaceHelpImageBelow(sImageName, "Layout to Print")
				sImageName = sImagePath & "YCPrint.png"
				PlaceHelpImageBelow(sImageName, "Print Screen")

			' Each alias a caller may send must be listed in the Case. An unlisted alias falls to
			' Case Else and gets the fallback page.
			Case "Printing Patterns", "Print Screen", "Print Patterns"
				' From this topic on, every image path starts from sPrintImagePath, the PrintHelp
				' folder, rather than the YCHelp folder. The only exception is the fallback at the
				' end.
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Print screen displays all patterns in a grid drawn to the selected paper size and paper orientation. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Print Screen provides several tools for arranging your patterns to print as efficiently as possible.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Review the Print Screen topics for details on the Print Screen tools.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' PrintScreen.png is resolved under PrintHelp. GeneratePrintScreenHelpHTML reads
				' from a PrintScreen folder instead, so files with the same name in the two
				' folders serve different pages.
				sImageName = sPrintImagePath & "PrintScreen.png"
				PlaceHelpImageBelow(sImageName, "Print Screen")

			' Topics without a list, like this one, use one InsertHelpRow followed directly by
			' images. No list row is opened or closed.
			Case "All to Black"
				InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
				sImageName = sPrintImagePath & "PrintAllToBlackToolbar.png"
				PlaceHelpImageBelow(sImageName, "All to Black on Toolbar")
				' A file with this same name is read by GeneratePrintScreenHelpHTML from the
				' PrintScreen folder. The two are separate files, and replacing one does not
				' change the other page.
				sImageName = sPrintImagePath & "PrintAlltoBlack.png"
				PlaceHelpImageBelow(sImageName, "Print All to Black")

			Case "Assembling the Patterns"
				InsertHelpRow("Follow the steps below to assemble your printed patterns.", sBodyText)
				' The same long PDF note is repeated word for word in "Registration Marks" and
				' "Print Numbering". "Printer Setup" has a copy with one extra sentence. A wording
				' change must be made in all four places.
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Patterns will print with 1/4 pie-shaped registration marks in each corner. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>The pages MUST overlap. The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reduce the number of pages to assemble, try legal size or banner paper. You can create inexpensive banner paper from dot-matrix style paper by tearing the holes off the sides.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' PrintMarks.png is shared with "Registration Marks". PrinterNumbers.png and
				' PageLayout.png are shared with "Print Numbering" and are placed in the same
				' order there.
				sImageName = sPrintImagePath & "PrintMarks.png"
				PlaceHelpImageBelow(sImageName, "Print Marks")
				sImageName = sPrintImagePath & "PrinterNumbers.png"
				PlaceHelpImageBelow(sImageName, "Row and Column and Page Numbering")
				sImageName = sPrintImagePath & "PageLayout.png"
				PlaceHelpImageBelow(sImageName, "Page Layout")

			Case "Default Print Settings"
				InsertHelpRow("The following settings can be set as defaults on the System Tools Settings screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Line Width", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "All to Black", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Registration Mark Style", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Suppress Print Marks and Numbering", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' This plain row comes after the list is closed, so the explanation of the last
				' bullet appears below the whole list rather than beside it.
				InsertHelpRow("Suppress Print Marks and Numbering turns off the printing of the registration marks and the row and column numbers at the bottom of the page.  This Is useful if you are printing to a plotter or large format printer.", sBodyText)
				sImageName = sPrintImagePath & "PrintSettings.png"
				PlaceHelpImageBelow(sImageName, "Default Print Settings")

			' The flip and rotate topics use the same layout: one row, then a toolbar image, then
			' a before image, then an after image.
			Case "Flip Patterns"
				InsertHelpRow("When Select Page Is highlighted and a pattern Is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
				sImageName = sPrintImagePath & "PrintFlipToolbar.png"
				PlaceHelpImageBelow(sImageName, "Flip Patterns on Toolbar")
				sImageName = sPrintImagePath & "PrintFlipBefore.png"
				PlaceHelpImageBelow(sImageName, "Before Flip")
				sImageName = sPrintImagePath & "PrintFlipAfter.png"
				PlaceHelpImageBelow(sImageName, "After Flip")

			Case "Line Width"
				InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
				sImageName = sPrintImagePath & "PrintLineWidthToolbar.png"
				PlaceHelpImageBelow(sImageName, "Line Width on Toolbar")
				sImageName = sPrintImagePath & "PrintLineWidthNormal.png"
				PlaceHelpImageBelow(sImageName, "Print Line Width - Normal")
				sImageName = sPrintImagePath & "PrintLineWidthBold.png"
				PlaceHelpImageBelow(sImageName, "Print Line Width - Bold")

			' The image here is MiddleMouse.png in PrintHelp. The standalone print page reads
			' PrintMiddleMouse.png from PrintScreen.
			Case "Middle Mouse Button"
				InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
				sImageName = sPrintImagePath & "MiddleMouse.png"
				PlaceHelpImageBelow(sImageName, "Middle Mouse Button")

			Case "Pop Up Menu"
				InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
				sImageName = sPrintImagePath & "PrintPopUp.png"
				PlaceHelpImageBelow(sImageName, "Right Mouse Button Pop Up Menu")

			' Both aliases produce the same rows. The H1 is the alias exactly as passed, so
			' "Registration Marks" and "Print Registration Marks" give pages that differ only in
			' their heading.
			Case "Registration Marks", "Print Registration Marks"
				InsertHelpRow("Registration marks are placed on all four corners of each page to provide a method for accurately taping the pages together.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Patterns will print with 1/4 pie-shaped registration marks in each corner. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<strong>The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The notes come after the list is closed. Each InsertHelpNoteHTML is a separate
				' call, so the notes appear in the page in the order of these calls.
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
				InsertHelpNoteHTML("Select the default registration mark style on the System Settings screen.", sBodyText)
				InsertHelpNoteHTML("Set toggle for on/off the page numbering and registration marks on the System Settings screen.", sBodyText)
				InsertHelpNoteHTML("Set a program alert on the System Settings screen to tell you when page number and registration marks have been turned off.", sBodyText)
				InsertHelpNoteHTML("Registration Marks/Page Numbers can be toggled on and off on the Pattern Editor and Yardage Calculator File menus.", sBodyText)
				' This topic places five images, the same number as "Print Numbering". "Printer
				' Setup" places six.
				sImageName = sPrintImagePath & "PrintMarks.png"
				PlaceHelpImageBelow(sImageName, "Registration Marks")
				sImageName = sPrintImagePath & "PrintPieMarks.png"
				PlaceHelpImageBelow(sImageName, "Pie Registration Marks")
				sImageName = sPrintImagePath & "PrintMarksSettings.png"
				PlaceHelpImageBelow(sImageName, "Registration Marks on System Settings")
				sImageName = sPrintImagePath & "PrintMarksAlert.png"
				PlaceHelpImageBelow(sImageName, "Registration Marks Alert")
				sImageName = sPrintImagePath & "PrintMarksYCFileMenu.png"
				PlaceHelpImageBelow(sImageName, "Registration Marks on File Menu")

			' This topic uses the same two file names as the "Print Patterns" section of
			' GeneratePrintScreenHelpHTML, but from the PrintHelp folder rather than PrintScreen.
			Case "Print Button"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button to send the patterns to your printer or PDF driver.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, " Press Yes to print the patterns.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sPrintImagePath & "PrintButton.png"
				PlaceHelpImageBelow(sImageName, "Print")
				sImageName = sPrintImagePath & "PrintStart.png"
				PlaceHelpImageBelow(sImageName, "Start Printing")

			' As with the registration aliases, both names get identical content, and only the H1
			' differs.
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
				' PrintMarksAlert.png is shared with "Registration Marks". The file menu image
				' here is PrintMarksToggle.png, while that topic uses PrintMarksYCFileMenu.png for
				' the same caption.
				sImageName = sPrintImagePath & "PrinterNumbers.png"
				PlaceHelpImageBelow(sImageName, "Row and Column and Page Numbering")
				sImageName = sPrintImagePath & "PageLayout.png"
				PlaceHelpImageBelow(sImageName, "Page Layout")
				sImageName = sPrintImagePath & "SystemSettings.png"
				PlaceHelpImageBelow(sImageName, "Page Numbering on System Settings")
				sImageName = sPrintImagePath & "PrintMarksAlert.png"
				PlaceHelpImageBelow(sImageName, "Registration Marks Alert")
				sImageName = sPrintImagePath & "PrintMarksToggle.png"
				PlaceHelpImageBelow(sImageName, "Registration Marks on File Menu")

			' Four notes follow the list here. The last one is the longest copy of the PDF
			' recommendation and ends with an extra sentence that the other copies do not have.
			Case "Printer Setup"
				InsertHelpRow("When you first press Print Patterns, the properties screen for your current printer driver will appear.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the printer name, paper size, paper orientation, and all other printer settings.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Once on the print screen, you can return to the Printer Properties screen by pressing the Print Setup button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select a PDF driver on the Print Properties screen to create a PDF file of the patterns.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' Only double quotes need doubling in a VB literal, so the apostrophe in this note
				' is written as is.
				InsertHelpNoteHTML("If you are installing the printer or plotter driver for the first time, it Is helpful to print the test page during the driver installation process.  If your printer or plotter does Not work in Windows, it will Not work in Cameo.  Printer functions are solely determined by your printer's device driver.  For example, if your driver does not have a Custom Paper Size option, we cannot provide one.", sBodyText)
				InsertHelpNoteHTML("Be certain your printer name can be selected in the first drop down box in the Print Setup screen.  If not, you will need to install the proper driver through the Windows/Add Printer icon.", sBodyText)
				InsertHelpNoteHTML("The Print Setup screens for your printer driver may look different than those pictured here.  Print Setup screens and properties will vary with your version of Windows. Your printer manual and manufacturer can guide you further.", sBodyText)
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.  If you are unfamiliar with printing to PDF, review the article on the Articles tab on the Home screen.", sBodyText)
				sImageName = sPrintImagePath & "PrintSetupScreen.png"
				PlaceHelpImageBelow(sImageName, "Printer Properties Screen")
				sImageName = sPrintImagePath & "PrintSetupLegal.png"
				PlaceHelpImageBelow(sImageName, "Printer Properties")
				sImageName = sPrintImagePath & "PrintPDFDriver.png"
				PlaceHelpImageBelow(sImageName, "PDF Printer Driver Selection")
				sImageName = sPrintImagePath & "PrintSetupToolbar.png"
				PlaceHelpImageBelow(sImageName, "Print Setup on Toolbar")
				sImageName = sPrintImagePath & "PrintSetupButton.png"
				PlaceHelpImageBelow(sImageName, "Print Setup Button on Print Screen")
				sImageName = sPrintImagePath & "PrintMakeCustomPaper.png"
				PlaceHelpImageBelow(sImageName, "Create Custom Paper Sizes")

			' Rotate, scale and update preview follow the flip layout: one row, a toolbar image,
			' then a before and an after image.
			Case "Rotate Patterns"
				InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
				sImageName = sPrintImagePath & "PrintRotateToolbar.png"
				PlaceHelpImageBelow(sImageName, "Rotate Button on Toolbar")
				sImageName = sPrintImagePath & "PrintRotateBefore.png"
				PlaceHelpImageBelow(sImageName, "Rotate Patterns Before")
				sImageName = sPrintImagePath & "PrintRotateAfter.png"
				PlaceHelpImageBelow(sImageName, "Rotate Patterns After")

			Case "Scale Patterns"
				InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
				sImageName = sPrintImagePath & "PrintScaleToolbar.png"
				PlaceHelpImageBelow(sImageName, "Scale on Toolbar")
				sImageName = sPrintImagePath & "PrintScaleBefore.png"
				PlaceHelpImageBelow(sImageName, "Print Scale - Full Scale")
				sImageName = sPrintImagePath & "PrintScaleAfter.png"
				PlaceHelpImageBelow(sImageName, "Print Scale - Quarter Scale")

			' The two select topics each place one toolbar image and one screenshot, with no list
			' and no notes.
			Case "Select Patterns"
				InsertHelpRow("Click on a pattern to select it.  It will turn <span class=""textRedBold"">RED</span> when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
				sImageName = sPrintImagePath & "PrintSelectPatternToolbar.png"
				PlaceHelpImageBelow(sImageName, "Pattern Select on Toolbar")
				sImageName = sPrintImagePath & "PrintSelectPattern.png"
				PlaceHelpImageBelow(sImageName, "Select Paterns")

			Case "Select Pages"
				InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  to deselect a page, click on it a second time and the page will change back to white.", sBodyText)
				sImageName = sPrintImagePath & "PrintSelectPageToolbar.png"
				PlaceHelpImageBelow(sImageName, "Page Select on Toolbar")
				sImageName = sPrintImagePath & "PrintSelectPage.png"
				PlaceHelpImageBelow(sImageName, "Select Pages")

			' This topic has one row, two notes and three images. The standalone print page covers
			' the same ground with a single longer row.
			Case "Update Preview"
				InsertHelpRow("Update Preview will remove rows or columns of blank pages.", sBodyText)
				InsertHelpNoteHTML("Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
				InsertHelpNoteHTML("If there are blank pages OUTSIDE of the patterns, use Select Page to select only those pages needed to complete all patterns.", sBodyText)
				sImageName = sPrintImagePath & "PrintUpdatePreviewToolbar.png"
				PlaceHelpImageBelow(sImageName, "Update Preview on Toolbar")
				sImageName = sPrintImagePath & "PrintUpdatePreviewBefore.png"
				PlaceHelpImageBelow(sImageName, "Layout Before Update Preview")
				sImageName = sPrintImagePath & "PrintUpdatePreviewAfter.png"
				PlaceHelpImageBelow(sImageName, "Layout After Update Preview")

			' Reached for any name not matched above, including differences in spelling or
			' spacing.
			Case Else
				' The fallback still produces a complete page: the heading written above holds the
				' unrecognised string, followed by this centered line and one image.
				InsertCenteredLineHTML("Please select a help item from the list on the left.", sBodyText)
				' The empty caption means PlaceHelpImageBelow writes no caption row for this
				' image.
				sImageName = gsSystemPath & "\Help\Images\IndexHelp\FinallyItFits.png"
				' The path was built from gsSystemPath at call time, unlike sImagePath and
				' sPrintImagePath, which are fixed when the module is first used. A later change
				' to gsSystemPath therefore affects only this image.
				PlaceHelpImageBelow(sImageName, "")
		End Select

	End Sub

	''' <summary>
	''' Builds the standalone print-screen help page and overwrites gsPrintHelpHTML. There is no Try
	''' block here, so an exception from opening an image or writing the file reaches the caller.
	''' Images go through PlacePrintHelpImageBelow, so they have no captions, and no logo is placed.
	''' </summary>
	Friend Sub GeneratePrintScreenHelpHTML()

		' This local hides the module-level sImageName. The image helper receives the path as an
		' argument, so the module field is left untouched here.
		Dim sImageName As String
        ' This local hides the module-level sPrintImagePath, so the images on this page come from
        ' the PrintScreen folder and not the PrintHelp folder used by GetHelpItem.
        Dim sPrintImagePath As String = gsSystemPath & "\Help\Images\PrintScreen\"
        ' This must be reset because PlacePrintHelpImageBelow appends to the module field and not
        ' to a local.
        sBodyText = String.Empty

		' The same value as sCSSFile, kept in step with it.
		InsertHTMLHeadHTML("PatternMaster Print Help", "css\help.css", sBodyText)
		' This page has no logo call and no gbReleaseMode check. The head and the table heading
		' are the only output before the first section.
		InsertTableHeadingHTML("PatternMaster Print Help", gsBlueDivider, sColSpan, sBodyText)

		' Each section is an H2, one row, and then one to three images. The images have no
		' captions, so the H2 and the row are the only labels on the page.
		InsertHelpH2("Scale", sBodyText)
		InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
		' The local sPrintImagePath declared above is used here, so every path on this page points
		' into the PrintScreen folder.
		sImageName = sPrintImagePath & "PrintScale.png"
		' PlacePrintHelpImageBelow appends to the module field. The text helpers here are given
		' that same field directly, so both land in one string even though this Sub has no ByRef
		' parameter.
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintScaleDropDown.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("Rotate Patterns", sBodyText)
		InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
		sImageName = sPrintImagePath & "PrintRotate.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("Flip Patterns", sBodyText)
		InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
		sImageName = sPrintImagePath & "PrintFlip.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("All to Black", sBodyText)
		InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
		' This reads PrintAlltoBlack.png from PrintScreen, not the file with the same name that
		' the "All to Black" topic reads from PrintHelp.
		sImageName = sPrintImagePath & "PrintAlltoBlack.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("Line Width", sBodyText)
		InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
		sImageName = sPrintImagePath & "PrintLineWidth.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintLineWidthDropDown.png"
		PlacePrintHelpImageBelow(sImageName)

		' This section places three images, the most of any section on this page apart from
		' "Update Preview", which also has three.
		InsertHelpH2("Select Pattern", sBodyText)
		InsertHelpRow("Click on a pattern to select it.  It will turn <span class=""textRedBold"">RED</span> when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
		sImageName = sPrintImagePath & "PrintSelectPattern.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintSelectPattern1.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintSelectPageDropdown.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("Select Page", sBodyText)
		InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  to deselect a page, click on it a second time and the page will change back to white.", sBodyText)
		sImageName = sPrintImagePath & "PrintSelectPage.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintSelectPage1.png"
		PlacePrintHelpImageBelow(sImageName)

		' The setup row is one literal. Its wording is separate from the "Printer Setup" topic in
		' GetHelpItem, which splits the same subject into bullets and notes.
		InsertHelpH2("Set Up", sBodyText)
		InsertHelpRow("The Print Setup button launches the properties screen for your printer driver. on the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.", sBodyText)
		sImageName = sPrintImagePath & "PrintSetup.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintSetup1.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("Update Preview", sBodyText)
		InsertHelpRow("The update preview button will remove rows or columns of blank pages.  <span class=""textRedBold"">UPDATE PREVIEW</span> will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)

		' The three Update Preview images appear as toolbar, before and after, in the order of
		' these calls. The blank source line above has no effect on the output.
		sImageName = sPrintImagePath & "PrintUpdatePreview.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintUpdatePreviewBefore.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintUpdatePreviewAfter.png"
		PlacePrintHelpImageBelow(sImageName)

		' This section joins into one row the three sentences that the "Print Button" topic gives
		' as separate bullets.
		InsertHelpH2("Print Patterns", sBodyText)
		InsertHelpRow("Press the Print button to send the patterns to your printer or PDF driver.  The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.  Press Yes to print the patterns.", sBodyText)
		sImageName = sPrintImagePath & "PrintButton.png"
		PlacePrintHelpImageBelow(sImageName)
		sImageName = sPrintImagePath & "PrintStart.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("Pop Up Menu", sBodyText)
		InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
		sImageName = sPrintImagePath & "PrintPopUp.png"
		PlacePrintHelpImageBelow(sImageName)

		InsertHelpH2("Middle Mouse Button", sBodyText)
		InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
		' The file name here is PrintMiddleMouse.png, while GetHelpItem reads MiddleMouse.png from
		' PrintHelp for the same subject.
		sImageName = sPrintImagePath & "PrintMiddleMouse.png"
		PlacePrintHelpImageBelow(sImageName)

		' No InsertHelpImageDivider is called anywhere on this page. Each image already carries
		' its divider inside its own cell, so the last image row is followed directly by the table
		' end.
		EndHTMLTableHTML(sBodyText)
        ' This is the same footer call as in GenerateYCHelpHTML, with the body first and the
        ' divider second, so both pages end the same way.
        InsertHelpFooterHTML(sBodyText, gsGrayDivider)
        EndHTMLDoc(sBodyText)

        'write text
        Using sw As New IO.StreamWriter(gsPrintHelpHTML, False)
            ' Opening the writer with append set to False truncates gsPrintHelpHTML before this
            ' line runs. The Using block disposes the writer afterwards, which flushes and closes
            ' the file even if WriteLine throws.
            sw.WriteLine(sBodyText)
        End Using

    End Sub

    ''' <summary>
    ''' Appends up to three table rows to the module-level sBodyText: a divider row, the image row,
    ''' and a caption row when the caption is not empty. If the file does not exist, nothing at all
    ''' is added, not even the divider, so a missing screenshot drops out of the page without an
    ''' error.
    ''' </summary>
    Friend Sub PlaceHelpImageBelow(sImageName As String, sCaption As String)

        ' A ratio of 1.0 leaves images up to 700 px wide at their natural size.
        Dim dRatio As Double = 1.0#
        ' File.Exists returns False rather than throwing for an empty or invalid path, or when the
        ' caller lacks permission to read the file. The cleared sImageName in GetHelpItem and an
        ' unreadable file both take the silent skip.
        If IO.File.Exists(sImageName) Then
            ' The bitmap is loaded only to read its pixel size. The page refers to the image by
            ' its file path.
            Using oBitmap As New Bitmap(sImageName)

            ' The bitmap is already loaded before this first append. If the Bitmap constructor
            ' throws on a file that exists but is not an image, this call has added nothing, and
            ' the exception leaves through the Using block.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            sBodyText &= gsGreenDivider & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            ' The ratio works out to width / 700, so any wider image ends up 700 px wide with its
            ' height kept in proportion. For example, 1400 x 900 gives 2.0 and is shown at 700 x
            ' 450, and 910 x 520 gives 1.3 and is shown at 700 x 400. An image exactly 700 px wide
            ' is not scaled. Height is never capped, so a tall, narrow image stays at full size.
            If oBitmap.Width > 700 Then
                ' For a 701 px wide image the ratio is about 1.0014. That gives a width of 700
                ' and, for a 500 px height, 499.29, which rounds to 499. Both operands are
                ' Integers, but VB's / operator still returns a Double, so no truncation happens
                ' here.
                dRatio = (oBitmap.Width - 700) / 700 + 1.0#
            End If

            ' The image row has no line break above or below the image, unlike the print-page
            ' helper. The spacing here comes from the separate divider row and caption row.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            ' The src attribute is the local file path as built, so the page only shows images
            ' while they stay at that location. CInt rounds to the nearest whole pixel, with
            ' halves going to the even number.
            sBodyText &= "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(oBitmap.Width / dRatio) & """ height=""" & CInt(oBitmap.Height / dRatio) & """ /></div>" & vbCrLf
            ' The image row and the caption row both use a literal colspan of 3, matching the
            ' divider row above and sColSpan.
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            ' The fallback page passes an empty caption, so the caption row is skipped there.
            If sCaption <> String.Empty Then
                ' The caption gets its own row below the image, with a line break above and below
                ' it. The caption is joined in without HTML encoding, so a caption containing < or
                ' & is read as markup.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td colspan=""3"">" & vbCrLf
                sBodyText &= "<br />" & vbCrLf
                sBodyText &= "<div class=""textCaption"">" & sCaption & "</div>" & vbCrLf
                sBodyText &= "<br />" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Appends one row holding the image followed by a divider to the module-level sBodyText. It
    ''' differs from PlaceHelpImageBelow in three ways: the width limit is 650, there is no caption,
    ''' and the divider comes after the image inside the same cell, not in a row above it. A missing
    ''' file adds nothing.
    ''' </summary>
    Friend Sub PlacePrintHelpImageBelow(sImageName As String)

        ' dRatio is local and starts at 1.0 on every call, so a wide image on one call never
        ' affects the size of the next.
        Dim dRatio As Double = 1.0#
        ' This uses the same skip rule as PlaceHelpImageBelow: a missing file adds no row, no
        ' divider and no line breaks.
        If IO.File.Exists(sImageName) Then
            ' End Using disposes the bitmap and releases its hold on the file. The appended HTML
            ' refers to the path, not to this object.
            Using oBitmap As New Bitmap(sImageName)

            ' As above, the ratio is width / 650. For example, 1300 x 800 gives 2.0 and is shown
            ' at 650 x 400. Images up to 650 px wide keep their natural size.
            If oBitmap.Width > 650 Then
                ' For a 975 px wide image, (975 - 650) / 650 + 1 gives 1.5, so a 975 x 600 image
                ' is shown at 650 x 400.
                dRatio = (oBitmap.Width - 650) / 650 + 1.0#
            End If

            ' Everything from the first line break to the last sits in one cell of one row.
            ' PlaceHelpImageBelow uses up to three rows instead.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            sBodyText &= "<br />" & vbCrLf
            ' No line break follows the img tag, so the divider comes directly after the image in
            ' the same cell.
            sBodyText &= "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(oBitmap.Width / dRatio) & """ height=""" & CInt(oBitmap.Height / dRatio) & """ /></div>"
            ' The divider markup is appended straight after the closing div of the image, so the
            ' image and its divider are adjacent within the same cell.
            sBodyText &= gsGreenDivider & vbCrLf
            sBodyText &= "<br />" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
            End Using

        End If

    End Sub

    ''' <summary>
    ''' A longer walkthrough with H2 section headings and no step numbers. It follows the same split
    ''' as YCSteps: text goes into the parameter, and images go into the module-level sBodyText. It
    ''' writes no file. Any image name not found under sImagePath is left out silently.
    ''' </summary>
    Friend Sub YCStepsBook(ByRef sBodyText As String)

        ' This is the same intro literal as the first row of YCSteps, but a separate copy.
        InsertHelpRow("The PatternMaster Yardage Calculator provides the means to position patterns on a fabric rectangle of chosen width such that the length of the fabric can be calculated.  The layouts can be printed full size and the patterns cut out or the layout can be printed Fit to Paper to use as a shopping and cutting guide. ", sBodyText)
        InsertHelpRow("To view the Yardage Calculator tutorial movie, choose Movies from the Help menu.", sBodyText)

        ' The opening section has no heading of its own. The first H2 appears only after the first
        ' image and divider.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can open the Yardage Calculator from the PatternMaster Welcome Screen or open the current style from the Style Catalog or Save Style screens.  If you open Yardage Calculator from the Style Catalog or the Save Style screen, the current style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.  The patterns will already be grouped and ready to lay. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you chose Yardage Calculator from the Welcome screen, open the files with the pattern to lay.  If you saved the style, the pattern files will be in the Patterns folder for the type of garment (Blouses, Dresses, etc.).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use the Merge command to merge multiple files together to create a complete layout for the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you set the program to Rotate on Open on the System Settings screen, the patterns will rotate 90 degrees upon opening.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can also check the box on the Open screen to rotate 90 degrees.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The opening section places just one image, YCRectangle.png, which YCSteps shows under
        ' Step 2 instead.
        sImageName = sImagePath & "YCRectangle.png"
        PlaceHelpImageBelow(sImageName, "Yardage Layout")

        ' Each later section starts with a divider and an H2, where YCSteps uses a numbered H1.
        ' This is the only structural difference in how the sections are marked.
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Grouping Patterns", sBodyText)
        InsertHelpRow("Patterns must be grouped in such a manner that all objects creating the pattern can be selected and moved or rotated together.  Pattern files edited in the Pattern Master Pattern Editor may not have been grouped prior to saving the file.  Use the Group command  to group each pattern one at a time.  If you chose Yardage Calculator from the Style Catalog or Save Style screens, all patterns opened for the style will already be grouped.  You can tell that a pattern is not grouped if the construction points (tiny x marks) are still visible. If you opened a file edited in the Pattern Editor, you may have stray lines or arcs not associated with any pattern. Stray objects must be deleted before continuing.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Open the file containing the patterns to be grouped.  You may need to use the Merge command to open several files to create a complete layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the pattern to be grouped by holding down the left mouse button and dragging to draw a selection window.  Selected objects will highlight in <span class=""textRedBold"">RED</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you selected objects from another pattern, click with the left mouse button anywhere in the drawing screen to deselect and then try the selection again.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the Group command in the menu or top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you grouped a pattern incorrectly, click on the pattern to select it.  choose the Ungroup command.  Regroup the pattern according to the above steps.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Once the pattern is grouped, the construction points (tiny x on each line and arc) will no longer be visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Repeat steps 1 through 3 for all patterns in the drawing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Once all of the pattern have been grouped, you are ready to proceed with set up.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "At this point, save your grouped patterns.  They can be used in other layouts, if desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' YCGroup.png is also used by the "Group Patterns" topic, with the same caption.
        sImageName = sImagePath & "YCGroup.png"
        PlaceHelpImageBelow(sImageName, "Group Patterns")

        InsertHelpImageDivider(sBodyText)
        ' This section has thirteen bullets, covering both setup and pattern selection, and only
        ' one image after them.
        InsertHelpH2("Layout Setup", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Layout Setup from the Setup menu or top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter the fabric width in either decimal inches or centimeters.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Change the goal length, if desired.  A goal length greater than 0 must be entered.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The goal length can be used to indicate fabric yardage available if you want to determine if a particular style can be laid on yardage that you already have. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter the top and bottom selvage widths, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the type of spread - flat or folded. Flat goods are laid without being folded.  The selvage will be visible on both sides of the fabric width.  Folded  goods are folded lengthwise down the center.  The selvages are seen only on one side of the fabric width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Once satisfied with the layout setup, press the Apply button.   A rectangle will be drawn to the specified length and width.  A <span class=""textRedBold"">RED</span> line on the right side of the fabric rectangle will indicate the current length.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can change the fabric width and spread type after laying the patterns to determine which fabric width is more suitable.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more patterns and move them to the fabric rectangle.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To select a single pattern, click on the piece with the left mouse button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The pattern will change to the color <span class=""textRedBold"">RED</span> to indicate that it is selected.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To select all patterns, press the Select All button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the Rotate button twice to rotate the selected patterns 90 degrees, if necessary.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Unlike Step 2 of YCSteps, no YCRectangle.png follows this image, because this
        ' walkthrough already placed that file in its opening section.
        sImageName = sImagePath & "YCSetup.png"
        PlaceHelpImageBelow(sImageName, "Yardage Layout Setup")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Creating Stripes and Plaids", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To create stripes and plaids that will be visible in the fabric rectangle, press the Create Plaid button.  The Create Stripes/Plaids screen will appear.  Enter a name for the stripe/plaid in the text box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "View the fabric unfolded with the cut edge at the top and bottom and the selvage edges at the right and left.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter the width of one repeat measured from the left selvage edge of the fabric.  Include the selvage in the measurement and enter the length of one repeat measured from the top cut edge of the fabric.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Carefully measure the major vertical and horizontal stripes.  Measure each vertical stripe from the LEFT selvage edge.  Measure each horizontal stripe from the TOP cut edge.  Enter the appropriate measurements in the Vertical and Horizontal setups.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Measure the least number of stripes needed to create the representation.  The greater the number of stripes the more busy and more difficult it will be to see the patterns on the layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To see a preview of the stripe or plaid, press the Preview button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To save the new Stripe/Plaid, press the Save button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To load an existing stripe or plaid, make a selection from the list box and press the Open button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To edit the stripe or plaid, load the Stripe/Plaid, make the desired changes and press the Save button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To clear the screen, press the New button.  This command CANNOT be undone. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To delete a stripe or a plaid record, highlight the name in the list box and press the Delete button.  This command CANNOT be undone.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "YCStripesCreate.png"
        PlaceHelpImageBelow(sImageName, "Create Stripes/Plaids")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Show Stripe/Plaid", sBodyText)
        ' This section is written as one row rather than a list, so no list row is opened or
        ' closed before its two images.
        InsertHelpRow("To show a stripe/plaid in the current fabric rectangle, choose Show Stripe/Plaid from the Layout menu or top toolbar.  Select the desired Stripe/Plaid from the list box and press Apply.   Use the Placement tools and zooms to match patterns along stripe or plaid lines.", sBodyText)
        sImageName = sImagePath & "YCStripesShow.png"
        PlaceHelpImageBelow(sImageName, "Select Stripe/Plaid")
        sImageName = sImagePath & "YCStripes.png"
        PlaceHelpImageBelow(sImageName, "Show Stripe/Plaid")

        InsertHelpImageDivider(sBodyText)
        ' The five bullets here match the "Placement Tools" topic in meaning but are separate
        ' literals with different wording.
        InsertHelpH2("Placement Tools", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Flip Horizontal, Flip Vertical, and Rotate buttons can be used to arrange pattern pieces inside the fabric rectangle.  The Flip Horizontal and Flip Vertical buttons place the piece right side up or up side down around a horizontal or vertical axis.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Rotate button rotates the piece 45 degrees at a time.  This allows pattern pieces to be placed on the bias, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Copy button will make one copy of the selected pattern piece and offset it slightly from the original.  You can move, flip, and rotate any copy.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To delete a pattern piece, click on the pattern piece to select it and press the Delete key.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use Zoom All to view the entire layout and Zoom Window to magnify a portion of the layout.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "YCTools.png"
        PlaceHelpImageBelow(sImageName, "Placement Tools")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Calculating Yardage", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To calculate the current layout length, press the Calculate button on the toolbar. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""textRedBold"">RED</span> line on the right side of the fabric rectangle will move to reflect the position of the right most pattern piece in the layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The current length will be displayed in both inches and centimeters and yards and meters on the status bar at the bottom of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To increase the length of the layout, place additional patterns to the RIGHT of the <span class=""textRedBold"">RED</span> line.  Press Calculate again to move the <span class=""textRedBold"">RED</span> line to the right of the right most patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This page reads ToolbarCalc.png, while YCSteps and GetHelpItem read YCToolbarCalc.png
        ' for the same caption. Each page shows the image only if its own file name exists under
        ' sImagePath.
        sImageName = sImagePath & "ToolbarCalc.png"
        PlaceHelpImageBelow(sImageName, "Calculate on Toolbar")
        sImageName = sImagePath & "YCCalcBefore.png"
        PlaceHelpImageBelow(sImageName, "Calculate Before")
        sImageName = sImagePath & "YCCalcAfter.png"
        PlaceHelpImageBelow(sImageName, "Calculate After")
        sImageName = sImagePath & "YCCalcStatus.png"
        PlaceHelpImageBelow(sImageName, "Status Bar")

        InsertHelpImageDivider(sBodyText)
        ' The text section places one image, YCText.png, the same file and caption as the "Place
        ' Text" topic.
        InsertHelpH2("Placing Text", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To add text to the layout, choose Text Editor from the Layout menu. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click down with the LEFT mouse button to indicate the insertion point for the text.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter the desired text and set the desired text properties and press Apply.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To add text to a pattern, select and ungroup it.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select and drag the text inside the pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select and regroup the pattern.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "YCText.png"
        PlaceHelpImageBelow(sImageName, "Text Editor")

        InsertHelpImageDivider(sBodyText)
        ' In this walkthrough printing comes before saving, which is the reverse of the step order
        ' in YCSteps.
        InsertHelpH2("Printing the Layout", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To print the layout, choose Print/Plot from the File menu or Print from the top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The current length will be printed below the fabric rectangle and the PatternMaster print screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print the layout in full, half, quarter scale, or fit to paper as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "See the chapter on Printing for detailed information about the PatternMaster Print screen features.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' YCLayout.png is placed here and again under saving, so it appears twice on this page.
        sImageName = sImagePath & "YCLayout.png"
        PlaceHelpImageBelow(sImageName, "Layout to Print")
        sImageName = sImagePath & "YCPrint.png"
        PlaceHelpImageBelow(sImageName, "Print Screen")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Saving the Layout", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To save the layout, choose Save from the File menu or top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The current length and width will be printed below the fabric rectangle and the Save Layout box will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Type in a name for the layout OR choose one of the existing layouts in the list to replace and press the Save button to save it.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This reads FileSave.png, while YCSteps and the "Save Layout" topic read YCFileSave.png
        ' for the same caption.
        sImageName = sImagePath & "FileSave.png"
        PlaceHelpImageBelow(sImageName, "Save on File Menu")
        sImageName = sImagePath & "YCLayout.png"
        PlaceHelpImageBelow(sImageName, "Finished Layout")
        sImageName = sImagePath & "YCSave.png"
        PlaceHelpImageBelow(sImageName, "Save Screen")

        InsertHelpImageDivider(sBodyText)
        ' The three images here are the same files, in the same order and with the same captions,
        ' as the "Save Layout Details" topic.
        InsertHelpH2("Saving Layout Details to Style Record", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving the layout, you can choose to save the layout details (length, width, selvages, and spread type) to an existing style record.  choose Yes, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To save the layout details, select the name of the existing style and press Save on the Save to Style screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Style names will appear in all caps in the list.  Layouts that have been saved for each style will appear indented below the style name.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "YCLayoutDetails.png"
        PlaceHelpImageBelow(sImageName, "Edit Layout Details")
        sImageName = sImagePath & "YCSaveStyle.png"
        PlaceHelpImageBelow(sImageName, "Save to Style")
        sImageName = sImagePath & "YCLayoutsSaved.png"
        PlaceHelpImageBelow(sImageName, "Layouts Saved with Style")

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("View/Save Layout Details", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To view or update details of existing layouts, choose View/Save Layout Details from the File menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the layout to view from the list on the left.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Style names will appear in all caps in the list.  Layouts that have been saved for each style will appear indented below the style name.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The current yardage details will be displayed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select a garment type from the drop down box to view only styles for that garment type.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Add a fabric swatch and fabric description, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press Save when finished editing the layout details.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Your yardage details will be saved for that style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Saved layouts can also be viewed with the style on the Style Catalog screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Layout summaries can be printed from the Style Catalog screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Swatches and fabric descriptions can also be edited in Style Catalog.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The three differently named files in this section are FileMenuSaveDetails.png,
        ' YardageDetails.png and YardageSummary.png. GetHelpItem uses YC-prefixed names for its
        ' versions, so each page depends on its own files being present.
        sImageName = sImagePath & "FileMenuSaveDetails.png"
        PlaceHelpImageBelow(sImageName, "View/Save Details on File Menu")
        sImageName = sImagePath & "YCLayoutDetails.png"
        PlaceHelpImageBelow(sImageName, "Select Style")
        sImageName = sImagePath & "YardageDetails.png"
        PlaceHelpImageBelow(sImageName, "Yardage Details in Style Catalog")
        sImageName = sImagePath & "YardageSummary.png"
        ' This is the final append. No table end, footer or file write happens here, so a caller
        ' must finish the page itself, as GenerateYCHelpHTML does after YCSteps.
        PlaceHelpImageBelow(sImageName, "Yardage Summary in Style Catalog")

    End Sub

End Module
