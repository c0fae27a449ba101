''' <summary>
''' Builds the HTML body of three help articles by passing fixed text and screenshot paths to shared
''' help-formatting routines. The articles cover the two interface modes, printing a style, and the
''' yardage calculator. Each Friend Sub receives the page text ByRef and hands that same variable to
''' every helper, so the article takes shape in the exact order of the calls. Within a section the
''' pattern is a heading, optional intro rows or notes, and a bullet list opened and closed by a
''' matching pair of calls. Screenshots follow the list, separated by dividers. The first two Subs
''' share module fields for image path, caption and column span, while the yardage Sub uses its own
''' locals for path and name.
''' </summary>
Module modHelpGuide
    ''' <summary>
    ''' Holds the full path of the screenshot about to be placed. In the first two Subs it is
    ''' assigned just before each PlaceArticleImageBelow call, so whatever an earlier image left
    ''' here is overwritten before it is read. YCHelpGuide declares a local of the same name, which
    ''' hides this field inside that Sub.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Caption paired with sImageName and, like it, set immediately before each image placement. A
    ''' new image block must assign both fields, otherwise it passes on the caption of the previous
    ''' image.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Column span handed to every CreateBulletListRowHTML call in this module, so all bullet lists
    ''' share one width setting. Changing it here changes every list in all three articles.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Folder for the first two articles' screenshots. As a ReadOnly module field, its initializer
    ''' runs once when the module is first used, so gsSystemPath must already hold its final value
    ''' by then, and later changes to gsSystemPath are not seen here. The trailing backslash lets
    ''' file names be appended directly: a system path of C:\PM gives
    ''' C:\PM\Help\Images\IndexHelp\ClassicStyleTab.png, while a system path that already ends in a
    ''' backslash would produce a doubled separator.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\IndexHelp\"

    ''' <summary>
    ''' Writes the interface-style article. It starts with a general intro and two notes, then has a
    ''' Classic section and a Designer section. Each section holds a description list with
    ''' screenshots, followed by a toolbar list with screenshots. Besides extending sBodyText, it
    ''' leaves the module fields sImageName and sCaption holding the last image's values.
    ''' </summary>
    Friend Sub ClassicDesignerInterface(ByRef sBodyText As String)

        ' Each article starts with its H1, so the heading precedes every row, note and list added
        ' after it.
        InsertHelpH1("Interface Style", sBodyText)

        ' Quotation marks inside the HTML attributes are written doubled, which is how Visual
        ' Basic puts a single quote character into a string literal. Any new markup added to these
        ' strings must follow the same rule.
        InsertHelpRow("PatternMaster provides two options for Interface Mode - <span class=""txt-dkbluebold""><span class=""txt-dkbluebold"">CLASSIC</span></span> and <span class=""txt-dkbluebold""><span class=""txt-dkbluebold"">DESIGNER</span></span>.", sBodyText)

        ' The two notes follow the intro row and come before the first H2, so they belong to the
        ' article as a whole rather than to either interface section.
        InsertHelpNoteHTML("Toggle between the two Interface Modes by clicking on the <span class=""txt-dkbluebold""><span class=""txt-dkbluebold"">CLASSIC</span></span>c or <span class=""txt-dkbluebold""><span class=""txt-dkbluebold"">DESIGNER</span></span> button on the top panel of the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)

        InsertHelpNoteHTML("If you began the design process in the <span class=""txt-dkbluebold"">DESIGNER</span> interface and pressed Draft Patterns on the <span class=""txt-dkbluebold"">DESIGNER</span> toolbar, the <span class=""txt-dkbluebold"">CLASSIC</span> interface will open with all of your style options selected. You can now make any changes to style options and select additional pockets. You can also make changes to any of the available design and fit settings.", sBodyText)

        InsertHelpH2("Classic Interface Style", sBodyText)

        ' Opens the bullet list that the following AppendBulletItemHTMLArrow calls fill. It is
        ' closed by EndBulletListRowHTML before any heading, row or image is added, and every list
        ' in this module keeps that Create, items, End order.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' GetArrowColor is evaluated afresh for every bullet, so each item receives whatever value
        ' it returns at that moment rather than one value fixed for the whole list.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">CLASSIC</span> interface displays the garment drafting screens with the patterns drafted on the Patterns tab on the left side of the screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The style options (darts, collars, sleeve, pockets, etc.) and settings will be displayed on tabs on the right side of the screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Design your style by selecting the clicking on the corresponding style option buttons.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns will appear and update automatically as you click.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select from the available tabs on the right side of the <span class=""txt-dkbluebold"">CLASSIC</span> Interface screen to choose Darts, Sleeves, Collars, Details, and Pockets.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns can be further manipulated by changing the design settings such as armhole depth, neckline depth, neckline width, button size, flare, and length.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To change the design and fit settings, click the <span class=""textHelpLabel"">SETTINGS</span> tab on any garment design screen. The settings available for the style options chosen will be enabled.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Some options will not be available depending upon the option buttons selected. For example, if the raglan bodice is chosen, the only sleeve available will be the raglan sleeve since it is not possible to sew other sleeve types into a raglan bodice.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the <span class=""textHelpLabel"">Summary</span> tab to view the style summary.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the <span class=""textHelpLabel"">Defaults</span> tab to view a list of the current default design and fit settings.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the <span class=""textHelpLabel"">Dimensions</span> tab to view a list of garment dimensions for the currently selected style options.", sBodyText)

        ' Closes the list opened above; the screenshots for this block are placed only after the
        ' list is closed.
        EndBulletListRowHTML(sBodyText)

        ' This image lives in the HomeScreens subfolder, so the subfolder is part of the appended
        ' name. The other Classic screenshots sit directly in sImagePath.
        sImageName = sImagePath & "HomeScreens\HomeScreenClassic.png"
        sCaption = "Classic Interface Toggle on Home Screen"
        ' Unlike the text helpers, which take the body text last, PlaceArticleImageBelow takes it
        ' first, followed by path and caption. Keep that argument order when copying these blocks.
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        ' A divider follows every screenshot except the very last one of the article. This keeps
        ' images in a run apart and starts the next row or heading after a separator.
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicStyleTab.png"
        sCaption = "Style Tab - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicPatternsTab.png"
        sCaption = "Patterns Tab - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicComponentsTab.png"
        sCaption = "Components Tabs - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicSettingsTab.png"
        sCaption = "Fit and Design Settings - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicSummaryTab.png"
        sCaption = "Style Summary - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicDefaults.png"
        sCaption = "Default Settings Summary - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicDimensions.png"
        sCaption = "Garment Dimensions Summary - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' Begins the second Classic block, about the toolbar, which repeats the row, list and
        ' screenshots layout of the block above.
        InsertHelpRow("The <span class=""txt-dkbluebold"">CLASSIC</span> Interface toolbar provides access to all the functions needed to draft your style.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Home </span>to return to the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Charts </span>to go to the Measurements screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Defaults</span> to open the Defaults screen for setting design and fit default settings.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Guide Sheet</span> to view the Guide Sheet for the currently selected style options.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Show/Hide Overlay</span> to toggle the display of the Fit Garment Overlay.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">View/Zoom All</span> to view the patterns at their largest possible magnification.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">View/Zoom Window</span> to magnify the patterns inside a user-drawn window.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">View/Full Screen</span> to open Full Screen.  Full Screen displays all the patterns for the currently selected style options.  On this screen, you can draw lines and arcs, use the Align, Intersect, Flip, and Move Point tools to measure and compare pattern shapes.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">View/Decimal Chart</span> to display the fractions to decimals conversion chart.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">View/Ease Chart</span> to display the recommended ease settings for various garment types.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Save</span> to save your style selections, patterns, and summary.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Print</span> print your patterns, summary, and guide sheet.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Calc</span> to display a standard calculator.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' The toolbar screenshots follow the order of the toolbar bullets: the toolbar itself,
        ' then Defaults, Guide Sheet, Overlay, the View menu, zooms and Full Screen. Only some
        ' bullets have a matching screenshot.
        sImageName = sImagePath & "ClassicToolbar.png"
        sCaption = "Classic Interface Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicToolbarDefaults.png"
        sCaption = "Defaults Settings Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicToolbarGuideSheet.png"
        sCaption = "Style Guide Sheet"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicToolbarOverlay.png"
        sCaption = "Show/Hide Overlay"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicToolbarViewMenu.png"
        sCaption = "View Menu - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicToolbarZooms.png"
        sCaption = "Zooms"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ClassicToolbarFullScreen.png"
        sCaption = "Full Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' The Designer section begins after the divider that follows the last Classic screenshot,
        ' so its heading is separated from the previous image.
        InsertHelpH2("Designer Interface Style", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">DESIGNER</span> interface opens with images of each of the main styles available for the selected garment (such as tops or pants) on the left side of the screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The style sketches and summary will be displayed on the right side of the screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To draft your style, click on an image in the gallery.  The style sketches will update to reflect all selections that you make.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""textHelpLabel"">Next Option</span>  button on the toolbar to proceed through each style option.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""textHelpLabel"">Previous Option</span>  button on the toolbar to go back one screen at a time to change selected options.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the <span class=""textHelpLabel"">Style Summary</span> tab to view the summary.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""textHelpLabel"">Draft Patterns</span> button to switch to the <span class=""txt-dkbluebold"">CLASSIC</span> Interface to draft the patterns and make fit and design settings.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' Like the Classic section, the Designer images begin with the home-screen toggle taken
        ' from the HomeScreens subfolder.
        sImageName = sImagePath & "HomeScreens\HomeScreenDesigner.png"
        sCaption = "Designer Interface Toggle on Home Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' DesignerBlouses.png, DesignerSleeves.png, DesignerPreview.png and
        ' DesignerDraftPatterns.png are each placed twice in this Sub: here, and again in the
        ' toolbar block below. The captions may differ between the two placements, and renaming or
        ' replacing one of these files affects both spots.
        sImageName = sImagePath & "DesignerBlouses.png"
        sCaption = "Tops Styles - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerSleeves.png"
        sCaption = "Sleeve Styles  - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerPants.png"
        sCaption = "Pant Styles  - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerPreview.png"
        sCaption = "Preview Patterns  - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerSketches.png"
        sCaption = "Tech Drawings  - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerSummaryTab.png"
        sCaption = "Style Summary Tab - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerDraftPatterns.png"
        sCaption = "Draft Patterns - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' Toolbar block for the Designer interface. Its list includes Reset, Next Option, Previous
        ' Option, Preview Patterns and Sort items that the Classic toolbar list does not have.
        InsertHelpRow("The <span class=""txt-dkbluebold"">DESIGNER</span> Interface toolbar provides access to all the functions needed to draft your style.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Home </span>to return to the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Charts </span>to go to the Measurements screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Reset </span>to return to the opening screen of the <span class=""txt-dkbluebold"">DESIGNER</span> interface and clear all selected style options.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Next Option</span> to proceed through each style option.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Previous Option</span> to go back one screen at a time to change selected options.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Preview Patterns</span> to see a preview of the drafted patterns.  Patterns for all the currently selected style options including facings will be displayed.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have made all the available selections, press <span class=""textHelpLabel"">Draft Patterns.</span> The patterns will open onto the corresponding <span class=""txt-dkbluebold"">CLASSIC</span> interface garment screen so that you can make changes to the design and fit settings and save and print your patterns. See the section on Designing A Style - <span class=""txt-dkbluebold"">CLASSIC</span> Interface for details.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To sort style options alphabetically, check the <span class=""textHelpLabel"">Sort</span> checkbox.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "DesignerToolbar.png"
        sCaption = "Designer Interface Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' Second placement of DesignerBlouses.png, this time with a caption for a general
        ' style-option screen rather than tops styles.
        sImageName = sImagePath & "DesignerBlouses.png"
        sCaption = "Select Style Options - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerSleeves.png"
        sCaption = "Select Style Options - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "DesignerPreview.png"
        sCaption = "Preview Patterns - Designer Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' The article's final screenshot has no divider after it, so the article ends on the image
        ' itself. Content added after it would need a divider first to match the layout above.
        sImageName = sImagePath & "DesignerDraftPatterns.png"
        sCaption = "Draft Patterns - Classic Interface"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

    End Sub

    ''' <summary>
    ''' Writes the printing article: one intro row, a list of steps on the Print Style screen, three
    ''' notes, and then a run of screenshots. It uses the same module fields and image folder as
    ''' ClassicDesignerInterface.
    ''' </summary>
    Friend Sub PrintPatterns(ByRef sBodyText As String)

        InsertHelpH1("Printing A Style", sBodyText)

        ' The single intro row sits directly under the H1, ahead of the list, so it frames all the
        ' steps that follow.
        InsertHelpRow("To print the patterns, style summary, and guide sheet choose <span class=""txt-dkbluebold"">PRINT</span> on the top toolbar of the <span class=""txt-dkbluebold"">CLASSIC INTERFACE</span> garment screen and follow the instructions to print your style.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "When the <span class=""txt-dkbluebold"">PRINT STYLE</span> screen appears, you will see a window containing all the pattern pieces that make up your style including any facings or linings you may have selected.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "You will also see a front and back sketch of your style on the right side of the screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to print the patterns with the fit garment overlay.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to flip the patterns for the right side of the body.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to add a print calibration square to your patterns.  This calibration square can be measured after printing your patterns on paper or projecting them to be certain they printed to the correct scale.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""txt-dkbluebold"">PRINT PATTERNS</span> button on the toolbar to open the PatternMaster Print screen and print the patterns.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">PRINT SCREEN</span> topics for details on the functions and features of the <span class=""txt-dkbluebold"">PRINT SCREEN</span>.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' These notes come after the list is closed and before any image, so they appear between
        ' the steps and the screenshots.
        InsertHelpNoteHTML("You can also choose <span class=""txt-dkbluebold"">Print patterns, style summary and guide sheet</span> on the <span class=""txt-dkbluebold"">SAVE NEXT</span> screen as saving your style.", sBodyText)

        InsertHelpNoteHTML("PatternMaster patterns automatically draft for the left side of the body.  If you are using measurements for the right side of the body, you can choose to flip the patterns before printing.", sBodyText)

        InsertHelpNoteHTML("See also the help topic on <span class=""txt-dkbluebold"">REPRINTING PATTERNS</span>.", sBodyText)

        ' Print screenshots come from the same IndexHelp folder as the interface article, so
        ' sImagePath serves both Subs. sImageName and sCaption are overwritten here exactly as in
        ' the previous Sub.
        sImageName = sImagePath & "ClassicToolbarPrint.png"
        sCaption = "Print on the Classic Interface Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' The Save Next screenshot comes second because the first note also describes printing
        ' from the Save Next screen.
        sImageName = sImagePath & "PrintStyleSaveNext.png"
        sCaption = "Save Next Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "PrintStyleScreen.png"
        sCaption = "Print Style"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "PrintScreenLeft.png"
        sCaption = "Print Patterns for Left Side"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "PrintScreenRight.png"
        sCaption = "Print Patterns for Right Side"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "PrintScreen.png"
        sCaption = "Print Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        InsertHelpImageDivider(sBodyText)

        ' This is the last image of the printing article, so no divider follows it.
        sImageName = sImagePath & "PrintContents.png"
        sCaption = "Printing Documentation"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

    End Sub

    ''' <summary>
    ''' Writes the yardage calculator article in seven headed sections: opening patterns, layout
    ''' setup, placing, calculating, saving, saving to a style record, and printing. Each section is
    ''' a heading, a bullet list, then screenshots with dividers. Captions are passed as literals,
    ''' so the module's sCaption field is neither read nor changed here.
    ''' </summary>
    Friend Sub YCHelpGuide(ByRef sBodyText As String)
        ' This local hides the module-level sImageName, so assignments in this Sub leave the
        ' shared field untouched.
        Dim sImageName As String
        ' Built from gsSystemPath on every call, unlike the module's ReadOnly sImagePath, so this
        ' Sub uses the current system path each time. It points at the YCHelp folder rather than
        ' IndexHelp, and the trailing backslash again lets file names be appended directly.
        Dim sHelpImagePath As String = gsSystemPath & "\Help\Images\YCHelp\"

        InsertHelpH1("Yardage Calculator", sBodyText)

        ' The intro row sits between the H1 and the first H2, so it describes the whole tool
        ' rather than one section.
        InsertHelpRow("The PatternMaster Yardage Calculator provides the means to position patterns on a fabric rectangle of chosen width such that the length of the fabric can be calculated.  The layouts can be printed full size and the patterns cut out or the layout can be printed Fit to Paper to use as a shopping and cutting guide.", sBodyText)

        InsertHelpH2("Open Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "After saving your style in PatternMaster Style Editor, the <span class=""textHelpLabel"">SAVE NEXT</span> screen will appear.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Open patterns in Yardage Calculator on the <span class=""textHelpLabel"">SAVE NEXT</span> screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The currently selected style will open including any sleeves, pockets, collars, cuffs, facings, etc. that are needed to complete the style.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns will already be grouped and ready to lay.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "If you checked <span class=""textHelpLabel"">Always rotate patterns 90 degrees on Open</span> on the <span class=""textHelpLabel"">SYSTEM SETTINGS</span> screen or checked <span class=""textHelpLabel"">Rotate 90</span> on the Open Files toolbar, the patterns will rotate 90 degrees upon opening.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' This row is placed after the list closes but before the images, so it appears between
        ' the steps and their screenshots.
        InsertHelpRow("To view the Yardage Calculator tutorial video, click <span class=""textHelpLabel"">VIDEOS</span> tab on the <span class=""textHelpLabel"">HELP CENTER</span> screen.", sBodyText)

        ' Captions are passed as string literals instead of through a variable, so each image call
        ' carries its own caption.
        sImageName = sHelpImagePath & "YCSaveNext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open From Save Next Screen")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCRotateSetting.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Always Rotate 90 degrees Setting")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCPatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns to Lay")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCVideo.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Yardage Calculator Video")

        ' Each section's last image is still followed by a divider, so the next H2 begins below a
        ' separator. Only the final image of the article lacks one.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Layout Setup", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Layout Setup from the Setup menu or top toolbar.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the fabric width in either decimal inches or centimeters.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Change the goal length, if desired.  A goal length greater than 0 must be entered.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The goal length can be used to indicate fabric yardage available if you want to determine if a particular style can be laid on yardage that you already have.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the top and bottom selvage widths, if desired.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the type of spread - flat or folded. Flat goods are laid without being folded.  The selvage will be visible on both sides of the fabric width.  Folded  goods are folded lengthwise down the center.  The selvages are seen only on one side of the fabric width.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Once satisfied with the layout setup, press the <span class=""textHelpLabel"">APPLY</span> button. A rectangle will be drawn to the specified length and width.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "A <span class=""txt-dkredbold"">RED</span> line on the <span class=""textHelpLabel"">RIGHT</span> side of the fabric rectangle will indicate the current length.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "You can change the fabric width and spread type after laying the patterns to determine which fabric width is more suitable.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sHelpImagePath & "YCSetup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Yardage Layout Setup")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCRectangle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Yardage Layout")

        InsertHelpImageDivider(sBodyText)

        ' Every remaining section repeats the same shape: H2, list, then images with dividers. A
        ' new section must keep its Create and End list calls balanced and end its images with a
        ' divider.
        InsertHelpH2("Place Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select one or more patterns and move them to the fabric rectangle.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To select a single pattern, click on the piece with the left mouse button.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The pattern will change to the color <span class=""txt-dkredbold"">RED</span> to indicate that it is selected.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Hold the <span class=""textHelpLabel"">LEFT</span> mouse button down and drag the pattern into the rectangle and position as desired.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Placement tools to flip, rotate, and copy as needed.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sHelpImagePath & "YCSelect.png"
        ' YCSelect.png is given the same caption as YCRectangle.png above, so the two images carry
        ' identical captions.
        PlaceArticleImageBelow(sBodyText, sImageName, "Yardage Layout")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCTools.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Placement Tools")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Calculate Yardage", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To calculate the current layout length, press the <span class=""textHelpLabel"">CALCULATE</span> button on the toolbar.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkredbold"">RED</span> line on the right side of the fabric rectangle will move to reflect the position of the right most pattern piece in the layout.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The current length will be displayed in both inches and centimeters and yards and meters on the <span class=""textHelpLabel"">STATUS BAR</span> at the bottom of the screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To increase the length of the layout, place additional patterns to the <span class=""textHelpLabel"">RIGHT</span> of the <span class=""txt-dkredbold"">RED</span> line.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">CALCULATE</span> again to move the <span class=""txt-dkredbold"">RED</span> line to the right of the right most patterns.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sHelpImagePath & "YCToolbarCalc.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Calculate on Toolbar")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCCalcBefore.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Calculate Before")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCCalcAfter.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Calculate After")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCCalcStatus.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Status Bar")

        InsertHelpImageDivider(sBodyText)

        ' Three screenshots follow this list: the File menu, the Save Layout screen, and the saved
        ' result.
        InsertHelpH2("Save Layout", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To save the layout, choose <span class=""textHelpLabel"">SAVE</span> from the File menu or top toolbar.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The current length and width will be printed below the fabric rectangle and the <span class=""textHelpLabel"">SAVE LAYOUT</span> box will appear.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Type in a name for the layout OR choose one of the existing layouts in the list to replace and press the <span class=""textHelpLabel"">SAVE</span> button to save it.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sHelpImagePath & "YCFileSave.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save on File Menu")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCSaveLayout.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Layout Screen")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCSave.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Saved Layout")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Save Layout Details to Style Record", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the layout, you can choose to save the layout details (length, width, selvages, and spread type) to an existing style record.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To save the layout details, select the name of the existing style and press <span class=""textHelpLabel"">SAVE</span> on the <span class=""textHelpLabel"">SAVE TO STYLE</span> screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Style names will appear in all caps in the list.  Layouts that have been saved for each style will appear indented below the style name.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sHelpImagePath & "YCSaveStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save to Style")

        InsertHelpImageDivider(sBodyText)

        sImageName = sHelpImagePath & "YCLayoutsSaved.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Layouts Saved with Style")

        InsertHelpImageDivider(sBodyText)

        ' Print Layout closes the article, so its list is the last Create and End pair in the Sub.
        InsertHelpH2("Print Layout", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To print the layout, choose <span class=""textHelpLabel"">PRINT/PLOT</span> from the File menu or <span class=""textHelpLabel"">PRINT</span> on the top toolbar.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The current length will be printed below the fabric rectangle and the PatternMaster print screen will appear.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Print the layout in full, half, quarter scale, or fit to paper as desired.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "See the help sections on <span class=""textHelpLabel"">PRINTING</span> for detailed information about the PatternMaster Print screen features.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sHelpImagePath & "YCFileMenuPrint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print/Plot on File Menu")

        InsertHelpImageDivider(sBodyText)

        ' The article ends on the print screen image without a trailing divider, matching the
        ' other two Subs.
        sImageName = sHelpImagePath & "YCPrint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

    End Sub

End Module
