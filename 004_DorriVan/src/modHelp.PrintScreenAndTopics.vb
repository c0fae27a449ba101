' Builds HTML help pages for the print screen, the pattern editor and the yardage calculator by
' appending table rows to a growing string, then writes the print-screen page to disk.
' GeneratePrintScreenHelpHTML clears the shared sBodyText and places a fixed sequence of headings,
' text rows and screenshots between the page head and table, and the table end, footer and
' document end. It then saves the result to the path held in gsPrintHelpHTML. PatternEditor and
' YardageCalculator append sections of a page body only, with no head or footer. Both image
' helpers read a screenshot from disk and scale it down to a fixed maximum width, keeping its
' aspect ratio, before appending an img row. A file that does not exist is skipped and produces no
' output.
Imports System.IO

Partial Module modHelp

    ''' <summary>
    ''' Produces the complete print-screen help file from scratch. Each section follows the same
    ''' pattern: an H2 heading, a text row, then screenshots in the order they should appear. Every
    ''' helper appends to sBodyText, so moving a call moves its output on the page. The head must
    ''' come first, and the table end, footer and document end must come last in that order, or the
    ''' markup will not nest.
    ''' </summary>
    Friend Sub GeneratePrintScreenHelpHTML()

        Dim sImageName As String
        ' The trailing backslash lets each file name be appended directly, so "PrintScale.png"
        ' becomes gsSystemPath & "\Help\Images\PrintScreen\PrintScale.png".
        Dim sImagePath As String = gsSystemPath & "\Help\Images\PrintScreen\"

        ' Cleared first so that text left from an earlier page build is not written into this
        ' file.
        sBodyText = String.Empty

        ' Insert the main header and page heading
        InsertHTMLHeadHTML("PatternMaster Print Help", "css\help.css", sBodyText)
        ' Opens the table that holds every following row; sColSpan is passed so the heading spans
        ' the table's columns.
        InsertTableHeadingHTML("PatternMaster Print Help", gsBlueDividerSM, sColSpan, sBodyText)

        ' Scale
        InsertHelpH2("Scale", sBodyText)
        ' Help text may carry inline HTML: the doubled quotes produce literal quotes in the class
        ' attribute, and the class names must exist in the stylesheet linked by the head.
        InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop-down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
        sImageName = sImagePath & "PrintScale.png"
        ' PlacePrintHelpImageBelow writes straight into the shared sBodyText rather than taking it
        ' as an argument, so its row lands right after the text row above.
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintScaleDropDown.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Rotate patterns
        InsertHelpH2("Rotate Patterns", sBodyText)
        InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
        sImageName = sImagePath & "PrintRotate.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Flip patterns
        InsertHelpH2("Flip Patterns", sBodyText)
        InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
        sImageName = sImagePath & "PrintFlip.png"
        PlacePrintHelpImageBelow(sImageName)

        ' All to Black
        InsertHelpH2("All to Black", sBodyText)
        InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
        sImageName = sImagePath & "PrintAlltoBlack.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Line Width
        InsertHelpH2("Line Width", sBodyText)
        InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
        sImageName = sImagePath & "PrintLineWidth.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintLineWidthDropDown.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Select Pattern
        InsertHelpH2("Select Pattern", sBodyText)
        InsertHelpRow("Click on a pattern to select it.  It will turn <span class=""textRed"">RED</span> when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
        sImageName = sImagePath & "PrintSelectPattern.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintSelectPattern1.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintSelectPageDropdown.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Select Page
        InsertHelpH2("Select Page", sBodyText)
        InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
        sImageName = sImagePath & "PrintSelectPage.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintSelectPage1.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Setup
        InsertHelpH2("Set Up", sBodyText)
        InsertHelpRow("The Print Setup button launches the properties screen for your printer driver. On the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.", sBodyText)
        sImageName = sImagePath & "PrintSetup.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintSetup1.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Update Preview
        InsertHelpH2("Update Preview", sBodyText)
        InsertHelpRow("The update preview button will remove rows or columns of blank pages.  <span class=""textRedBold"">UPDATE PREVIEW</span> will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
        sImageName = sImagePath & "PrintUpdatePreview.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintUpdatePreviewBefore.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintUpdatePreviewAfter.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Print
        InsertHelpH2("Print Patterns", sBodyText)
        InsertHelpRow("Press the Print button to send the patterns to your printer or PDF driver.  The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.  Press Yes to print the patterns.", sBodyText)
        sImageName = sImagePath & "PrintButton.png"
        PlacePrintHelpImageBelow(sImageName)
        sImageName = sImagePath & "PrintStart.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Right mouse click pop up menu
        InsertHelpH2("Pop Up Menu", sBodyText)
        InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
        sImageName = sImagePath & "PrintPopUp.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Use middle mouse button or scroll wheel to select pages
        InsertHelpH2("Middle Mouse Button", sBodyText)
        InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
        sImageName = sImagePath & "PrintMiddleMouse.png"
        PlacePrintHelpImageBelow(sImageName)

        ' Write the html footer
        EndHTMLTableHTML(sBodyText)
        ' The table is closed before the footer is added, and EndHTMLDoc closes the document last.
        InsertHelpFooterHTML(sBodyText, gsGrayDividerSM)
        EndHTMLDoc(sBodyText)

        ' Write the html to a file
        Using swActivityHTML As New StreamWriter(gsPrintHelpHTML, False)
            ' False opens the file in overwrite mode, so an existing help file is replaced rather
            ' than appended to. The Using block closes and flushes the writer even if WriteLine
            ' throws, and WriteLine adds one line break after the whole page.
            swActivityHTML.WriteLine(sBodyText)
        End Using

    End Sub

    ''' <summary>
    ''' Appends the pattern editor help section to the text passed in, with no page head, table
    ''' start or footer, so the caller supplies those. Text and bullet rows go to the sBodyText
    ''' parameter, but PlaceHelpImageBelow appends to the shared sBodyText. Screenshots therefore
    ''' fall between the text rows only when the caller passes that same shared variable by
    ''' reference.
    ''' </summary>
    Private Sub PatternEditor(ByRef sBodyText As String)

        Dim sImageName As String
        ' Screenshots for this section come from the PEHelp folder; a missing file simply leaves
        ' out its image, divider and caption.
        Dim sImagePath As String = gsSystemPath & "\Help\Images\PEHelp\"

        ' Open From
        InsertHelpRow("The <span class=""textHelpLabel"">PATTERN EDITOR</span> is an advanced feature for editing your patterns into other styles.  See the <span class=""textHelpLabel"">HELP GUIDE</span> for instructions on how to use the Pattern Editor tools and features.", sBodyText)
        InsertHelpRow("You can open the <span class=""textHelpLabel"">PATTERN EDITOR</span> from the PatternMaster <span class=""textHelpLabel"">HOME</span> screen or open a style from the <span class=""textHelpLabel"">STYLE CATALOG</span> screen in Style Editor or the <span class=""textHelpLabel"">SAVE NEXT</span> screen after saving a style.", sBodyText)
        sImageName = sImagePath & "PE.png"
        ' Captioned variant: a green divider row, then the image row, then a caption row.
        PlaceHelpImageBelow(sImageName, "Pattern Editor Drawing Screen")

        ' Open from the Save Next screen
        InsertHelpImageDivider(sBodyText)
        ' Each subsection starts with an image divider and an H2 heading, then a text row or
        ' bullet list, then its screenshots.
        InsertHelpH2("Open from the Save Next screen", sBodyText)
        ' Opens the row that holds the bullet list. Every AppendBulletItemHTMLArrow call must sit
        ' between this call and EndBulletListRowHTML, which closes the row, or the table markup is
        ' left unbalanced.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is evaluated again for each item, so every bullet gets whatever color it
        ' returns at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving your style in the PatternMaster Style Editor, the <span class=""textHelpLabel"">SAVE NEXT</span> screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">open patterns in Pattern Editor</span> on the <span class=""textHelpLabel"">SAVE NEXT</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span class=""textHelpLabel"">Always ungroup on Open</span> on the <span class=""textHelpLabel"">SYSTEM SETTINGS</span> screen, the patterns will ungroup upon opening the file.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "PESaveNext.png"
        PlaceHelpImageBelow(sImageName, "Open From Save Next Screen")
        sImageName = sImagePath & "PEUngroupSetting.png"
        PlaceHelpImageBelow(sImageName, "Always Ungroup on Open")

        ' Open from Style Catalog
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Open from Style Catalog", sBodyText)
        InsertHelpRow("Once a style has been saved, you can open it in the <span class=""textHelpLabel"">PATTERN EDITOR</span> from the <span class=""textHelpLabel"">STYLE CATALOG</span> screen.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">STYLE CATALOG</span> on the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list on the left or the image in the center panel of the <span class=""textHelpLabel"">STYLE CATALOG</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">PATTERN EDITOR</span> on the <span class=""textHelpLabel"">STYLE CATALOG</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span class=""textHelpLabel"">Always ungroup patterns on Open</span> on the <span class=""textHelpLabel"">SYSTEM SETTINGS</span> screen, the patterns will be ungrouped upon opening the file.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "PEStyleCatalog.png"
        PlaceHelpImageBelow(sImageName, "Open from Style Catalog")

        ' Open from the HOME screen
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Open from the Home screen", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The line continuation only splits the literal in source; the two parts are joined into a
        ' single bullet.
        AppendBulletItemHTMLArrow(GetArrowColor, "If you chose <span class=""textHelpLabel"">PATTERN EDITOR</span> from the <span class=""textHelpLabel"">HOME</span> screen, " & _
                                  "the Pattern Editor will open with NO patterns on the drawing screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">OPEN (CTRL O)</span> to open the file with the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you saved the style in Style Editor, the pattern files will be in the <span class=""textHelpLabel"">PATTERNS</span> folder for the type of garment (Blouses, Dresses, etc.).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">MERGE (FM)</span> to merge multiple files together, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span class=""textHelpLabel"">Always ungroup patterns on Open</span> on the System Settings screen or checked <span class=""textHelpLabel"">Ungroup</span> on the Open Files toolbar, the patterns will be ungrouped upon the file.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "PEHome.png"
        PlaceHelpImageBelow(sImageName, "Home Screen")
        sImageName = sImagePath & "FoldersPatterns.png"
        PlaceHelpImageBelow(sImageName, "Patterns Folder")
        sImageName = sImagePath & "OpenFile1.png"
        PlaceHelpImageBelow(sImageName, "Open File Screen")
        sImageName = sImagePath & "PEOpenUngroup.png"
        PlaceHelpImageBelow(sImageName, "Open File Toolbar")

    End Sub

    ''' <summary>
    ''' Appends the yardage calculator help section with the same layout as PatternEditor, but it
    ''' starts with its own H1 title and reads images from the YCHelp folder. The same rule applies
    ''' to images: PlaceHelpImageBelow writes to the shared sBodyText, not to this parameter.
    ''' </summary>
    Private Sub YardageCalculator(ByRef sBodyText As String)

        Dim sImageName As String
        Dim sImagePath As String = gsSystemPath & "\Help\Images\YCHelp\"

        ' Title
        InsertHelpH1("Yardage Calculator", sBodyText)

        ' Open From
        InsertHelpRow("The PatternMaster <span class=""textHelpLabel"">YARDAGE CALCULATOR</span> provides the means to position patterns on a fabric rectangle of chosen width such that the length of the fabric can be calculated.  The layouts can be printed full size and the patterns cut out or the layout can be printed Fit to Paper to use as a shopping and cutting guide.", sBodyText)
        ' Consecutive InsertHelpRow calls produce separate rows, and the first screenshot follows
        ' both of them.
        InsertHelpRow("You can open the <span class=""textHelpLabel"">YARDAGE CALCULATOR</span> from the PatternMaster <span class=""textHelpLabel"">HOME</span> screen or open a style from the <span class=""textHelpLabel"">STYLE CATALOG</span> screen in Style Editor or the <span class=""textHelpLabel"">SAVE NEXT</span> screen after saving a style.", sBodyText)
        sImageName = sImagePath & "YardageLayout.png"
        PlaceHelpImageBelow(sImageName, "Yardage Layout")

        ' Open from the Save Next screen
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Open from the Save Next screen", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After saving your style in PatternMaster Style Editor, the <span class=""textHelpLabel"">SAVE NEXT</span> screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">open patterns in Yardage Calculator</span> on the <span class=""textHelpLabel"">SAVE NEXT</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will already be grouped and ready to lay.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span class=""textHelpLabel"">Always rotate patterns 90 degrees on Open</span> on the <span class=""textHelpLabel"">SYSTEM SETTINGS</span> screen, the patterns will rotate 90 degrees upon opening.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "YCSaveNext.png"
        PlaceHelpImageBelow(sImageName, "Open From Save Next Screen")
        sImageName = sImagePath & "YCRotateSetting.png"
        PlaceHelpImageBelow(sImageName, "Always Rotate 90 degrees Setting")

        ' Open from Style Catalog
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Open from Style Catalog", sBodyText)
        InsertHelpRow("Once a style has been saved, you can open it in the <span class=""textHelpLabel"">YARDAGE CALCULATOR</span> from the <span class=""textHelpLabel"">STYLE CATALOG</span> screen.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">STYLE CATALOG</span> on the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list on the left or the image in the center panel of the <span class=""textHelpLabel"">STYLE CATALOG</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">YARDAGE</span> on the <span class=""textHelpLabel"">STYLE CATALOG</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will already be grouped and ready to lay.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span class=""textHelpLabel"">Always rotate patterns 90 degrees on Open</span> on the <span class=""textHelpLabel"">SYSTEM SETTINGS</span>, the patterns will rotate 90 degrees upon opening.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "YCStyleCatalog.png"
        PlaceHelpImageBelow(sImageName, "Open from Style Catalog")


        ' Open from the HOME screen
        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Open from the Home screen", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you chose <span class=""textHelpLabel"">YARDAGE CALCULATOR</span> from the <span class=""textHelpLabel"">HOME</span> screen, " & _
                                "the Yardage Calculator will open with NO patterns to lay.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">OPEN (CTRL O)</span> to open the files with the patterns to lay.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you saved the style in Style Editor, the pattern files will be in the <span class=""textHelpLabel"">PATTERNS</span> folder for the type of garment (Blouses, Dresses, etc.).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">MERGE (FM)</span> to merge multiple files together to create a complete layout for the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you checked <span class=""textHelpLabel"">Always rotate patterns 90 degrees on Open</span> on the System Settings screen or checked <span class=""textHelpLabel"">Rotate 90</span> on " & _
        "the Open Files toolbar, the patterns will rotate 90 degrees upon opening.", sBodyText)
        ' This bullet appears only in the Home-screen steps, because files opened from Save Next
        ' or the Style Catalog are described above as already grouped.
        AppendBulletItemHTMLArrow(GetArrowColor, "Group any ungrouped patterns prior to setting up the layout.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "YCHome.png"
        PlaceHelpImageBelow(sImageName, "Home Screen")
        ' FoldersPatterns.png is looked up in YCHelp here, while PatternEditor looks for a file of
        ' the same name in PEHelp, so each folder needs its own copy for the image to show.
        sImageName = sImagePath & "FoldersPatterns.png"
        PlaceHelpImageBelow(sImageName, "Patterns Folder")
        sImageName = sImagePath & "YCOpen.png"
        PlaceHelpImageBelow(sImageName, "Open Files Screen")

    End Sub

    ''' <summary>
    ''' Appends one uncaptioned screenshot row to the shared sBodyText for the print-screen page.
    ''' Images wider than 650 pixels are shrunk to exactly 650 wide, with the height scaled by the
    ''' same factor; narrower images keep their native size.
    ''' </summary>
    Friend Sub PlacePrintHelpImageBelow(ByVal sImageName As String)
        ' Divisor applied to both dimensions; the starting value of 1 leaves the image at its
        ' native size.
        Dim iPercent As Double = 1
        ' A missing file produces no output at all, so the page still builds when some screenshots
        ' are absent.
        If System.IO.File.Exists(sImageName) Then
            ' Reading the bytes into a MemoryStream first means the Bitmap does not keep the image
            ' file open. The bitmap is used only to read its pixel width and height.
            Dim newBitmap As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))
            If newBitmap.Width > 650 Then ' max width of screen minus left and right borders
                ' The formula reduces to Width / 650, so the scaled width always comes out at 650.
                ' For example, a 1300 by 800 image gives 2 and the tag gets 650 by 400, and a 975
                ' by 600 image gives 1.5 and also yields 650 by 400.
                iPercent = (newBitmap.Width - 650) / 650 + 1
            End If
            ' Place an image below the last instruction row
            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            sBodyText = sBodyText & "<br />" & vbCrLf
            ' The src is the full disk path built from gsSystemPath, not a path relative to the
            ' HTML file. CInt rounds to the nearest integer, so a width such as 649.9999 from
            ' floating-point division still comes out as 650. No line break follows this tag, so
            ' the divider continues on the same line.
            sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "class=""center""" & "alt=""" & """ width=""" & CInt(newBitmap.Width / iPercent) & """ height=""" & CInt(newBitmap.Height / iPercent) & """ /></div>"
            ' Here the green divider sits below the image inside the same cell, whereas
            ' PlaceHelpImageBelow puts it in its own row above the image.
            sBodyText = sBodyText & gsGreenDivider & vbCrLf
            sBodyText = sBodyText & "<br />" & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Appends a captioned screenshot to the shared sBodyText for the pattern editor and yardage
    ''' help: a divider row, the image row, and a caption row when sCaption is not empty. Images
    ''' wider than 700 pixels are scaled to 700 wide, keeping the aspect ratio.
    ''' </summary>
    Friend Sub PlaceHelpImageBelow(ByVal sImageName As String, ByVal sCaption As String)
        ' places an image below the last instruction row and adds a caption below the image
        Dim iPercent As Double = 1
        If File.Exists(sImageName) Then
            ' As in PlacePrintHelpImageBelow, loading through a MemoryStream avoids holding the
            ' file open while only its size is read.
            Dim newBitmap As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

            ' Place a green divider line above the image
            sBodyText = sBodyText & "<tr>" & vbCrLf
            ' The divider is written only when the image exists, so a missing screenshot leaves no
            ' stray divider behind.
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            sBodyText = sBodyText & gsGreenDivider & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            ' Place an image below the last instruction row
            If newBitmap.Width > 700 Then ' max width of screen minus left and right borders
                ' Equivalent to Width / 700. For example, 1400 by 900 gives 2 and produces width
                ' 700 and height 450; an image exactly 700 wide is not scaled.
                iPercent = (newBitmap.Width - 700) / 700 + 1
            End If
            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            ' Unlike the print-screen helper, this tag ends with a line break before the cell
            ' closes.
            sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "class=""center""" & "alt=""" & """ width=""" & CInt(newBitmap.Width / iPercent) & """ height=""" & CInt(newBitmap.Height / iPercent) & """ /></div>" & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            ' Place an optional caption below the image
            If sCaption <> String.Empty Then
                ' sCaption is inserted as raw HTML, so markup in a caption is rendered rather than
                ' shown as text. In Visual Basic a Nothing string compares equal to String.Empty,
                ' so both an empty and a Nothing caption skip this row.
                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
                sBodyText = sBodyText & "<br />" & vbCrLf
                sBodyText = sBodyText & "<div class=""textCaption"">" & sCaption & "</div>" & vbCrLf
                sBodyText = sBodyText & "<br />" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "</tr>" & vbCrLf
            End If
        End If
    End Sub

End Module
