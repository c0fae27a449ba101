''' <summary>
''' Builds the learning-section help articles by passing a caller-supplied string through shared
''' helpers that add headings, rows, bullet lists, notes, images and dividers, so the order of calls
''' in each Friend Sub is the order of content in the result. Image paths are joined into the shared
''' sImageName field just before each PlaceArticleImageBelow call. Most articles take images from
''' the fixed sImagePath folder, while LearningStyleCatalog hides it with a local folder of its own.
''' Two globals change the output: gbPrintDoc adds a closing divider to the introduction, and
''' udtGlobal.ProgramFlag decides whether the collections section appears in LearningPM. Bullet
''' lists follow an open, append, close pattern, with sColSpan as the first argument of each open.
''' </summary>
Module modArticlesLearning
    ' Article Formatting
    Private sImageName As String
    ''' <summary>
    ''' Folder prefix for every image outside LearningStyleCatalog. It is built once, when the
    ''' module's shared fields are initialized, so gsSystemPath must already hold its final value by
    ''' the time any member here is first used; later changes to gsSystemPath never reach this
    ''' string. The trailing backslash lets subfolders and file names be joined directly, e.g. a
    ''' system path P gives P\Help\Images\articles\learning\screens\homescreen.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\articles\learning\"
    ''' <summary>
    ''' Passed as the first argument of every CreateBulletListRowHTML call in the module, so
    ''' changing it here changes every bullet list in all five articles at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ' Title Page
    Friend Sub TitlePage(ByRef sBodyText As String)
        InsertHelpH1("PatternMaster Help Guide", sBodyText)
        ' Each notice is its own row rather than one long row, so a single notice can be removed
        ' or reordered without touching the others.
        InsertHelpRow(
            "This publication, or any part thereof, may not be reproduced in any form, by any method, for any purpose, without the express written consent of Sewcraft Software, Inc.", sBodyText)
        InsertHelpRow(
            "The software described in this document is furnished subject to a Software License and Limited Warranty Statement and may be used or copied only in accordance with the terms of that license.",
            sBodyText)
        InsertHelpRow(
            "The information in this manual is furnished for informational purposes only, is subject to change without notice, and should not be construed as a commitment by Sewcraft Software, Inc. Sewcraft Software, Inc. assumes no responsibility or liability for inaccuracies or errors that may appear in this manual.",
            sBodyText)
        InsertHelpRow("PatternMaster and Sewcraft Software are trademarks of Sewcraft Software, Inc.", sBodyText)
        InsertHelpRow(
            "PatternMaster manual and software written and designed by Jane Doe, Ph.D. PatternMaster Sewing Help and Tutorials written by Jane Doe, Ph.D. and Mary Roe.",
            sBodyText)

        ' The contact details are a bullet list rather than rows; each item starts with a
        ' txt-dkbluebold span, so the label and its value are separated inside the same string.
        InsertHelpH2("Customer Service and Technical Support", sBodyText)
        ' Opens the list; the three items belong to it only because they come before
        ' EndBulletListRowHTML, so a new contact line must go between this call and the close.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called afresh for each bullet, so each arrow uses whatever that
        ' function returns at that moment rather than one value taken for the whole list.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Telephone:</span> 555-555-0100", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">E-mail:</span> support@patternhelp.example", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Web Site:</span> www.patternhelp.example", sBodyText)
        ' Closes the list opened above. In this module each open is matched by one close before
        ' any further heading, row, note or image is added.
        EndBulletListRowHTML(sBodyText)

        ' Here the divider comes before the closing rows instead of after an image, setting the
        ' gray block apart from the contact list.
        InsertHelpImageDivider(sBodyText)
        ' The styling span is part of the row text itself, so markup in these strings is handed to
        ' InsertHelpRow as is, the same as the inline spans in other rows.
        InsertHelpRow("<span class=""txt-dkgraybold"">Copyright 1995-Present Sewcraft Software, Inc.</span>", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">All Rights Reserved.</span>", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">Printed and Manufactured in the United States of America.</span>", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">Sewcraft Software, Inc., Anytown, ST, 00000, USA</span>", sBodyText)


    End Sub

    ' Introduction to PM
    Friend Sub IntroductionToPM(ByRef sBodyText As String)
        InsertHelpH1("PatternMaster Help Guide", sBodyText)
        InsertHelpRow(
            "Welcome to PatternMaster, the most powerful custom sewing pattern software in the world.  PatternMaster provides all the tools you need to design your own fabulous custom fit wardrobe.",
            sBodyText)
        InsertHelpRow(
            "Keep in mind, that while it is not magic, it is also not a sewing IQ test.  If you are new to sewing and/or sewing pattern software, there will be some new concepts to learn.", sBodyText)
        ' Screen names are marked with an inline txt-dkbluebold span, the convention used across
        ' the module for screen, button and menu names inside row and bullet text.
        InsertHelpRow(
            "Our help guides, and tutorial videos will walk you through the process of learning to use PatternMaster.  To access the guides mentioned below, choose Help on the <span class=""txt-dkbluebold"">HOME</span> screen and click on PDF Guides.  All help guides and movies can be accessed from the Help Center.",
            sBodyText)
        InsertHelpRow("Never fear, our friendly support staff and customer community are here to help you.", sBodyText)
        InsertHelpRow("So...lets get started!", sBodyText)

        ' Assigned just before use; with the trailing backslash on sImagePath this names
        ' FinallyItFits.png directly inside the learning folder, with no subfolder.
        sImageName = sImagePath & "FinallyItFits.png"
        ' The caption is an empty string; LearningPM passes an empty caption too for its pattern
        ' editor and yardage calculator images, so all three get the same no-caption handling.
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' The divider is added only when gbPrintDoc is True; otherwise the article ends on the
        ' picture. The flag is read at call time, so the same call can give two different bodies
        ' depending on that global. No other method in the module checks it.
        If gbPrintDoc Then
            InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ' Getting Help
    Friend Sub GettingHelp(ByRef sBodyText As String)
        InsertHelpH1("Program Help", sBodyText)

        ' Even a single bullet gets its own open and close pair, so one-item lists are built the
        ' same way as longer ones.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Take some time to read through the <span class=""txt-dkbluebold"">PROGRAM HELP GUIDE</span>, review the articles on <span class=""txt-dkbluebold"">MEASURING AND FIT</span>, and <span class=""txt-dkbluebold"">STYLE SETTINGS</span>, and watch the program <span class=""txt-dkbluebold"">VIDEOS</span>. These documents will help you make the most of your program and will likely answer most of your questions.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The image is placed only after the list is closed, as is every image placement in this
        ' module.
        sImageName = sImagePath & "helpguide.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
        ' Dividers follow each block's image, so they mark block boundaries; the final block below
        ' has none.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Get Fit Tab", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The one-line bullet form here keeps the whole item text on one argument line; it is
        ' equivalent to the wrapped form used elsewhere.
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the informative articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.  The <span class=""txt-dkbluebold"">GET FIT</span> tab provides all the documentation for taking measurements, drafting and printing fit garments, and getting fit help.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "helpgetfittab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Get Fit Tab")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Articles Tab", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the informative articles on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "helparticlestab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Articles Tab")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Style Settings Tab", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the descriptions for the fit and design settings on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS</span> tab.  The fit and design settings are listed in alphabetical order.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Images in this method all come from the top of the learning folder; only the file name
        ' changes between blocks.
        sImageName = sImagePath & "HelpStyleSettingsTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Help Center Style Settings Tab")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Videos Tab", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the tutorial videos on the <span class=""txt-dkbluebold"">HELP CENTER VIDEOS</span> tab.  The program videos will illustrate all the major features of the program and how take your body measurements.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "helpvideostab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tutorial Videos")
        InsertHelpImageDivider(sBodyText)

        ' This last block has no heading and no closing divider, so the article ends on the
        ' support picture; adding a block after it would need a divider placed after that image
        ' first.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Finally - be not afraid! There is nothing you can break in the program.  Contact us if you need help.  We have totally free technical and measuring and fit support and will be happy to help.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "techsupport.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "We are here to help!")

    End Sub

    ' Learning Style Catalog
    Friend Sub LearningStyleCatalog(ByRef sBodyText As String)
        ' This local shadows the module-level sImagePath, so every sImagePath inside this method
        ' means the IndexHelp folder; the module field is untouched and still serves the other
        ' methods. sImageName has no local counterpart, so assignments below still go to the
        ' shared field.
        Dim sImagePath As String
        ' Caption for the next image; like sImageName it is set just before each placement, so
        ' each caption is paired only with the path assigned beside it.
        Dim sImageCaption As String
        ' Built on every call from the current gsSystemPath, so unlike the module field this
        ' prefix follows any change to gsSystemPath made after the module was first used.
        sImagePath = gsSystemPath & "\Help\Images\IndexHelp\"
        InsertHelpH1("Style Catalog", sBodyText)
        InsertHelpRow(
            "Saving a style drafted in the Style Editor saves the style options and settings to a record in a database with the style name you entered.", sBodyText)
        InsertHelpRow(
            "You can recall this style record and make changes to the design options or settings for the style AND you can draft the patterns for the style using a different measurement chart.",
            sBodyText)
        ' The four bullets share one list; the last uses txt-dkgreenbold for tab names, the colour
        ' class this method uses for tabs, while buttons and screens use txt-dkbluebold.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Choose <span class=""txt-dkbluebold"">STYLE CATALOG</span> on the <span class=""txt-dkbluebold"">HOME</span> screen bottom panel.  The Style Catalog screen will open.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "The Style Catalog screen consists of a list of styles on the left side panel and the gallery of style images in the center.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "The Style Catalog toolbar provides access to all the style catalog functions.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkgreenbold"">TABS</span> along the top of the Style catalog screen provide access to the style details.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The subfolder is part of the joined name rather than of the prefix, giving
        ' ...\Help\Images\IndexHelp\HomeScreens\HomeScreenStyleCatalog.png; the later images sit
        ' directly in IndexHelp.
        sImageName = sImagePath & "HomeScreens\HomeScreenStyleCatalog.png"
        sImageCaption = "Style Catalog on Home Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' Five more screenshots follow as triples of path-and-caption assignment, placement and
        ' divider; the order of the triples is the order the pictures appear.
        sImageName = sImagePath & "StyleCatalog.png"
        sImageCaption = "Style Catalog Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleCatalogNavigationPanel.png"
        sImageCaption = "Style Catalog Styles List"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleCatalogImageGallery.png"
        sImageCaption = "Style Catalog Image Gallery"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleCatalogToolbar.png"
        sImageCaption = "Style Catalog Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleCatalogTabs.png"
        sImageCaption = "Style Catalog Tabs"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' From here each section repeats heading, list, then images with dividers; only the
        ' open-style section also adds a note.
        InsertHelpH2("Open Style", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To open a style, select the desired style from the list on the left or by clicking on the image in the gallery.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you opened the Style Catalog from the Save Next screen, your style will already be selected on the Style Catalog screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The style summary for the selected style will be displayed.", sBodyText)
        ' The red span inside this bullet is part of the item text, so a single item can mix
        ' several colour classes.
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "To set a style as active or inactive, check or uncheck the <span class=""txt-dkgreenbold"">STYLE IS ACTIVE</span> box. A red x will appear next to all inactive styles.  <span class=""txt-dkredbold"">Making a style inactive, does not delete the style.</span>  It only hides the style name in the list box, if Show All Styles is not checked.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The note is added after the list is closed and before the screenshots, so it sits
        ' between the bullets and the pictures rather than inside the list.
        InsertHelpNoteHTML(
            "The Style Summary displayed on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> page DOES NOT contain the finished garment dimensions.  The patterns must be drafted first using the desired measurement chart before the garment dimensions can be calculated.",
            sBodyText)
        sImageName = sImagePath & "StyleCatalogSummary.png"
        sImageCaption = "Style Opened on Style Catalog Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' The captions, not the digits in the file names, say which picture shows the active state
        ' and which the inactive one; swapping the two assignments would swap the labels.
        sImageName = sImagePath & "ActiveStyle1.png"
        sImageCaption = "Style Active"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "ActiveStyle2.png"
        sImageCaption = "Style Inactive"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' Two bullets and two images, one per print command, each image with its own divider.
        InsertHelpH2("Print Style Records", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To print the Style Summary, select the <span class=""txt-dkgreenbold"">STYLE SUMMARY</span> tab and press the <span class=""txt-dkbluebold"">PRINT SUMMARY</span> button on the Print drop-down menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "To print the Guide Sheet, select the <span class=""txt-dkgreenbold"">GUIDE SHEET</span> tab and press the <span class=""txt-dkbluebold"">PRINT GUIDE SHEET</span> button on the Print drop-down menu.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Print images are taken from the same IndexHelp folder as the rest of this method, not
        ' from the module's learning folder.
        sImageName = sImagePath & "StyleCatalogPrintSummary.png"
        sImageCaption = "Style Catalog Print Summary"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleCatalogPrintGuideSheet.png"
        sImageCaption = "Style Catalog Print Guide Sheet"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' The three photo bullets are one list, followed by a single image.
        InsertHelpH2("Add Photos to Style", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To add photos to a style, choose the <span class=""txt-dkgreenbold"">PHOTOS</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can add up to three photos for your style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the Camera button and browse to the location of the photo and select it.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "StyleCatalogPhotos.png"
        sImageCaption = "Add Photos"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' One-item list, then one image with its divider, the same shape as the notes-style blocks
        ' in GettingHelp.
        InsertHelpH2("Add Notes and Description", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on the <span class=""txt-dkgreenbold"">NOTES</span> tab to add notes and a description, as desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "StyleCatalogNotes.png"
        sImageCaption = "Add Description and Notes"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' Five bullets on the update command form one list; the last points to another article
        ' only by name in text, with no link helper.
        InsertHelpH2("Update Style", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""txt-dkbluebold"">UPDATE</span> on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar after making all desired changes to the style record.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">UPDATE</span> only makes changes to the style record such as notes and photos.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "<span class=""txt-dkbluebold"">UPDATE</span> will not make or save any changes to the style options and design settings that you chose on the garment design screen when drafting the patterns.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">UPDATE</span> does not save changes made to the Yardage Details.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "See <span class=""txt-dkbluebold"">Edit Patterns</span> for details on making changes to the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "StyleCatalogToolbarUpdate.png"
        sImageCaption = "Update on Style Catalog Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' The second bullet gives an order of steps for the user; the code itself only adds the
        ' text and two images.
        InsertHelpH2("Open Patterns", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""txt-dkbluebold"">PATTERNS</span> on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar to reopen the patterns on the garment type screen to draft to a new measurement chart or make changes to the style options or design and fit settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To draft a saved style to a different set of body measurements, load the measurement chart on the <span class=""txt-dkbluebold"">MEASUREMENTS</span> screen before opening the style record on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "StyleCatalogToolbarPatterns.png"
        sImageCaption = "Patterns on Style Catalog Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleCatalogOpenedPatterns.png"
        sImageCaption = "Patterns Opened from Style Catalog"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' Single bullet, single image; the caption differs from the heading wording, which is
        ' allowed since caption and heading are set separately.
        InsertHelpH2("Delete Style", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Press <span class=""txt-dkbluebold"">DELETE</span> on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar to delete the style record, summary, and patterns.  This command CANNOT be undone.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "DeleteStyle.png"
        sImageCaption = "Delete a Style"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' Last section: three bullets, then two images.
        InsertHelpH2("Add Yardage Information", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To add swatches or fabric descriptions to existing yardage layouts, click on the <span class=""txt-dkgreenbold"">YARDAGE DETAILS</span> tab and select the desired layout from the drop-down box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Edit the layout details as desired and press the <span class=""txt-dkbluebold"">SAVE</span> button on the Yardage Details tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To print the Yardage Summary, select the <span class=""txt-dkgreenbold"">YARDAGE SUMMARY</span> tab and press the <span class=""txt-dkbluebold"">YARDAGE SUMMARY</span> button on the Print drop-down menu.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "YardageDetails.png"
        sImageCaption = "Yardage Layout Details"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
        InsertHelpImageDivider(sBodyText)

        ' The final image has no divider after it, so the article ends on the yardage summary
        ' picture.
        sImageName = sImagePath & "StyleCatalogPrintYardageSummary.png"
        sImageCaption = "Style Catalog Print Yardage Summary"
        PlaceArticleImageBelow(sBodyText, sImageName, sImageCaption)
    End Sub

    ''' <summary>
    ''' Adds the tour of the program's screens, one section per screen: a heading, a row or bullet
    ''' list, and screenshots from the module's learning folder, mostly in its screens and Terms
    ''' subfolders. The collections section is added only when udtGlobal.ProgramFlag is 1, read at
    ''' call time. Several images here are also placed by ProgramTerms, so renaming one of those
    ''' files affects both articles.
    ''' </summary>
    Friend Sub LearningPM(ByRef sBodyText As String)
        InsertHelpH1("Exploring PatternMaster", sBodyText)
        InsertHelpRow("The best way to begin to learn to use PatternMaster is to explore each of the screens.", sBodyText)

        InsertHelpH2("Home Screen", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">HOME</span> screen appears when you launch your program from the desktop icon and provides access to all PatternMaster functions and features.",
            sBodyText)
        ' Joins screens\ onto the module-level prefix, giving
        ' ...\articles\learning\screens\homescreen.png; ProgramTerms places the same file.
        sImageName = sImagePath & "screens\homescreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Home Screen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("System Settings Screen", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">SYSTEM SETTINGS</span> screen launched from the <span class=""txt-dkbluebold"">HOME</span> screen provides access to the global settings for your program.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The main setting to make here is the Display Units.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Set the Display Units to either inches or centimeters as desired and press SAVE on the toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "You <span class=""txt-dkredbold"">MUST</span> make this setting BEFORE saving any measurement charts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The other settings can be made or changed as you become more familiar with the program.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Two images are placed back to back with one divider after the pair, so they read as one
        ' group; the first comes from Terms\, the second from screens\.
        sImageName = sImagePath & "Terms\settingsscreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Settings Screen")
        sImageName = sImagePath & "screens\displayunits.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Set Display Units")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Measurements Screen", sBodyText)
        InsertHelpRow(
            "On the <span class=""txt-dkbluebold"">MEASUREMENTS</span> screen, you will enter and save your body measurements. You can save multiple measurement charts and edit them as needed.",
            sBodyText)
        sImageName = sImagePath & "screens\measscreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurements Screen")
        InsertHelpImageDivider(sBodyText)

        ' The H2 followed by an H3 makes the fit garments and garment screens sections subsections
        ' of one heading; the next H2 ends that group.
        InsertHelpH2("Garments", sBodyText)
        InsertHelpH3("Fit Garments Screen", sBodyText)
        InsertHelpRow(
            "The first step to great fit, is drafting, printing, and sewing your fit garments.  The <span class=""txt-dkbluebold"">FIT GARMENTS</span> screen drafts the patterns necessary for testing your body measurements.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Fit Garments required will vary with each program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Review the articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for step-by-step instructions on the fit garments process.",
                                  sBodyText)
        ' The red span inside the bullet is part of the string, the same mixed markup used in the
        ' settings list above.
        AppendBulletItemHTMLArrow(GetArrowColor, "Please remember, we <span class=""txt-dkredbold"">CANNOT</span> help you without fitting garments.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\fitgarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Garment Screens", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">GARMENT DESIGN</span> screens allow you to mix and match style options and settings to create unique custom-fit styles.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Browse through each of the Garment Design screens found on the center panel of the <span class=""txt-dkbluebold"">HOME</span> screen.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "These screens will vary depending upon your program.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\styleeditor.png"
        ' This caption carries the same inline span markup as row text, so captions are passed as
        ' markup strings, not plain text.
        PlaceArticleImageBelow(sBodyText, sImageName, "Garment Screens on the <span class=""txt-dkbluebold"">HOME</span> screen")
        InsertHelpImageDivider(sBodyText)
        ' Two images in this section, each with its own divider, unlike the settings pair above.
        sImageName = sImagePath & "screens\garmentsmenus.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Garment Design Screens")
        InsertHelpImageDivider(sBodyText)

        ' Four images follow for the two modes, each with its own divider: mode button then
        ' interface for Classic, then the same for Designer.
        InsertHelpH2("Interface Mode", sBodyText)
        InsertHelpRow("PatternMaster provides two interface modes - Classic and Designer - for creating styles.", sBodyText)
        InsertHelpRow(
            "The Classic/Designer button found on the top panel of the <span class=""txt-dkbluebold"">HOME</span> screen changes the program's interface mode.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "<span class=""txt-dkbluebold"">CLASSIC</span> mode allows you create a style by selecting various option buttons and displays the patterns and the fit and design settings.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">DESIGNER</span> mode allows you to create a style visually by selecting images of each style component.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Terms\classicmode.png and Terms\designermode.png are also placed by ProgramTerms, there
        ' as a pair under one divider.
        sImageName = sImagePath & "Terms\classicmode.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Mode on Home Screen")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Terms\classicinterface.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "Terms\designermode.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Designer Mode on Home Screen")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Terms\designerinterface.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Designer Interface Mode")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Style Catalog Screen", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">STYLE CATALOG</span> provides access to all the styles you have designed and saved.",
            sBodyText)
        InsertHelpRow("On the Style Catalog screen, you can:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "make changes to style records including adding notes and photos.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "open and edit the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "draft styles to new measurement charts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\stylecatalog.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Catalog")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Wild Styles Screen", sBodyText)
        InsertHelpRow(
            "<span class=""txt-dkbluebold"">WILD STYLES</span> are a small collection of typical saved styles that you can browse through and draft for the measurement chart that is currently loaded.",
            sBodyText)
        sImageName = sImagePath & "screens\wildstyles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Wild Styles")
        InsertHelpImageDivider(sBodyText)

        ' Only the value 1 adds content: there is no Case Else, so for any other ProgramFlag the
        ' article goes straight to the defaults section. Content for another value needs its own
        ' Case here.
        Select Case udtGlobal.ProgramFlag
            Case 1
                InsertHelpH2("Collections Screen", sBodyText)
                InsertHelpRow(
                    "The <span class=""txt-dkbluebold"">COLLECTIONS</span> screen provides access to the program's special collections of styles and include:", sBodyText)
                ' The note comes after the introductory row and before the list opens, so it stays
                ' outside the bullet list.
                InsertHelpNoteHTML("Collections will vary among the programs.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Historical styles", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Deco-inspired tops, dresses, and skirts", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Asymmetrical and Wearable Art styles", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Ethnic styles", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Both collections images share one caption and a single divider after the pair.
                sImageName = sImagePath & "screens\collections1.png"
                PlaceArticleImageBelow(sBodyText, sImageName, "Collections")
                sImageName = sImagePath & "screens\collections2.png"
                PlaceArticleImageBelow(sBodyText, sImageName, "Collections")
                InsertHelpImageDivider(sBodyText)
        End Select

        ' From here on every section is added whatever ProgramFlag holds.
        InsertHelpH2("Fit and Design Defaults", sBodyText)
        InsertHelpRow(
            "AFTER you have completed your fit garments and are satisfied with the fit, the program provides the ability for you to choose your own default settings for many of the settings used fitting such as armhole depth, ease, neckline depth, etc.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The next few sections each open with a bullet naming the interface mode, while the
        ' heading and row above it stay mode-neutral.
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "While in the <span class=""txt-dkbluebold"">CLASSIC INTERFACE MODE</span>, click on <span class=""txt-dkbluebold"">DEFAULTS</span> on any Garment Screen toolbar.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can set any or all the default settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Each time you open a measurement chart with saved default settings, the program will draft your patterns using those settings.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\classictoolbardefaults.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Toolbar - Defaults")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "screens\defaults.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Default Preferences for Fit and Design Settings")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Guide Sheet", sBodyText)
        ' The guide sheet image below is also placed by ProgramTerms.
        InsertHelpRow("The <span class=""txt-dkbluebold"">GUIDE SHEETS</span> screen displays the fully illustrated step by step sewing instructions for your currently selected style options.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "While in the <span class=""txt-dkbluebold"">CLASSIC INTERFACE MODE</span>, click on <span class=""txt-dkbluebold"">GUIDE SHEET</span> on any Garment Screen toolbar.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The step by step sewing guide will be displayed.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\guidesheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Guide Sheet")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Full Screen", sBodyText)
        InsertHelpRow(
            "<span class=""txt-dkbluebold"">FULL SCREEN</span> allows you to see all the patterns for your currently selected style options including sleeves, collars, pockets, and facings.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Two images for this section, the menu first and then the result, each followed by a
        ' divider.
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "While in the <span class=""txt-dkbluebold"">CLASSIC INTERFACE MODE</span>, click on the <span class=""txt-dkbluebold"">VIEW</span> menu to display a drop-down menu and choose <span class=""txt-dkbluebold"">FULL SCREEN</span>.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Full Screen opens with all the patterns for your style.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\viewdropdownmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface View Menu")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "screens\fullscreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Full Screen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Preview Patterns", sBodyText)
        ' This section refers to the Designer mode, unlike the Classic-only sections around it;
        ' its single image still comes from screens\.
        InsertHelpRow(
            "<span class=""txt-dkbluebold"">PREVIEW PATTERNS</span> displays the patterns as drafted for each of the style options selected in the <span class=""txt-dkbluebold"">DESIGNER INTERFACE MODE</span>.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "While in the <span class=""txt-dkbluebold"">DESIGNER INTERFACE MODE</span>, click on <span class=""txt-dkbluebold"">PREVIEW PATTERNS</span> on any Garment Screen toolbar.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\designerpreview.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Preview Patterns")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Save Style Screen", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">SAVE STYLE</span> screen provides the options for saving your styles and summaries.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "While in the <span class=""txt-dkbluebold"">CLASSIC INTERFACE MODE</span>, click on <span class=""txt-dkbluebold"">SAVE</span> on any Garment Screen toolbar.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "The <span class=""txt-dkbluebold"">SAVE STYLE</span> screen displays your patterns, style summary, style sketches and options for saving.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The toolbar image comes before the screen image, in the same order as the print-style
        ' section below.
        sImageName = sImagePath & "screens\classictoolbarsave.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Toolbar - Save")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "screens\savestyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Style Screen")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH2("Print Style Screen", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">PRINT STYLE</span> screen provides the options for printing your style.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "While in the <span class=""txt-dkbluebold"">CLASSIC INTERFACE MODE</span>, click on <span class=""txt-dkbluebold"">PRINT</span> on any Garment Screen toolbar.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "The <span class=""txt-dkbluebold"">PRINT STYLE</span> screen displays your drafted patterns, style summary, guide sheet and the options for printing.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\classictoolbarprint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Toolbar - Print")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "screens\printstylescreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Style Screen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Print Screen", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">PRINT</span> screen provides the options for printing your patterns.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The print screen section has one image, placed after its two-item list.
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Click on <span class=""txt-dkbluebold"">PRINT PATTERNS</span> on the <span class=""txt-dkbluebold"">PRINT STYLE</span>.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "The <span class=""txt-dkbluebold"">PRINT</span> screen displays your patterns on a grid created for the paper size you selected.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "screens\printscreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Pattern Editor", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">PATTERN EDITOR</span> is an advanced CAD program for editing your patterns into other styles.",
            sBodyText)
        ' Placed with an empty caption, like the yardage calculator image below and the welcome
        ' image.
        sImageName = sImagePath & "screens\patterneditor.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Yardage Calculator", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">YARDAGE CALCULATOR</span> can create cutting guides and determine yardage requirements for any width of fabric.",
            sBodyText)
        sImageName = sImagePath & "screens\yardagecalculator.png"
        ' The article ends on this image with no divider after it.
        PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    ''' <summary>
    ''' Adds the glossary of program terms: one H2 per term, with H4 subheadings under navigation
    ''' and settings, each followed by a row, sometimes a bullet list, and images from the module's
    ''' learning folder with dividers. It has no conditional content, so every call gives the same
    ''' sequence.
    ''' </summary>
    Friend Sub ProgramTerms(ByRef sBodyText As String)
        InsertHelpH1("Terms and Definitions", sBodyText)
        InsertHelpRow("Following are terms used throughout the program.", sBodyText)

        InsertHelpH2("HOME SCREEN", sBodyText)
        InsertHelpRow(
            "The <span class=""txt-dkbluebold"">HOME</span> screen is the first screen that appears when you launch the program from the desktop icon.  All program functions and features are accessed from this screen.",
            sBodyText)
        ' Same file as the home screen image in LearningPM; here the caption carries span markup
        ' while LearningPM's is plain text.
        sImageName = sImagePath & "screens\homescreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "<span class=""txt-dkbluebold"">HOME</span> screen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("PROGRAM HELP", sBodyText)
        InsertHelpRow(
            "Program Help buttons can be found on every screen and launch the PatternMaster Help Center.",
            sBodyText)
        sImageName = sImagePath & "Terms\helpbuttons.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Program Help")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("INTERFACE MODE", sBodyText)
        InsertHelpRow(
            "PatternMaster provides two modes for designing styles - <span class=""txt-dkbluebold"">CLASSIC</span> and <span class=""txt-dkbluebold"">DESIGNER</span>.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "<span class=""txt-dkbluebold"">CLASSIC</span> mode allows you create a style by selecting various option buttons and displays the patterns and the fit and design settings.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">DESIGNER</span> mode allows you to create a style visually by selecting images of each style component.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Both mode images are placed with one divider after the pair, whereas LearningPM gives
        ' each its own divider and adds the interface screenshots.
        sImageName = sImagePath & "Terms\classicmode.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Classic Mode on Home Screen")
        sImageName = sImagePath & "Terms\designermode.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Designer Mode on Home Screen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("NAVIGATION", sBodyText)
        ' H4 headings sit directly under the H2 with no H3 in between; toolbars, tabs and
        ' drop-down menus are the three subsections of this heading.
        InsertHelpH4("TOOLBARS", sBodyText)
        InsertHelpRow("Toolbars are menus near the top of the screen that contains buttons that access all the functions for the screen such as saving and printing.", sBodyText)
        sImageName = sImagePath & "Terms\toolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Toolbar")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("TABS", sBodyText)
        InsertHelpRow("Tabs are rows of buttons that look similar to the tabs on file folders.  Tabs provide access to the various settings and style options.", sBodyText)
        sImageName = sImagePath & "Terms\tabs.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tabs")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("DROP-DOWN MENUS", sBodyText)
        InsertHelpRow("Drop-down menus contain additional toolbar functions that are displayed when you press the drop-down arrow.", sBodyText)
        sImageName = sImagePath & "Terms\dropdownmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "drop-down Menus")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("SETTINGS", sBodyText)
        ' The settings heading repeats the H2-then-H4 grouping, with three H4 subsections, each
        ' ending in a divider.
        InsertHelpH4("SYSTEM SETTINGS", sBodyText)
        InsertHelpRow("System Settings are the global program settings.", sBodyText)
        sImageName = sImagePath & "Terms\settingsscreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "System Settings")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("FIT AND DESIGN SETTINGS", sBodyText)
        InsertHelpRow(
            "Fit and Design settings are settings that will change how your patterns fit and your styles look.",
            sBodyText)
        sImageName = sImagePath & "Terms\designfitsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit and Design Settings")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH4("DEFAULT SETTINGS", sBodyText)
        InsertHelpRow(
            "Default Settings are your personal preferences for design and fit settings that will be recalled each time you draft patterns to your body measurements.",
            sBodyText)
        sImageName = sImagePath & "Terms\defaults.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Default Settings")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("FIT GARMENT", sBodyText)
        InsertHelpRow(
            "A Fit Garment is a close-fitting wearable garment sewn in LIGHT colored fabric to test the body measurements and determine fit and design settings.",
            sBodyText)
        ' Two fit garment images, each followed by its own divider.
        sImageName = sImagePath & "Terms\fitgarment1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Terms\fitgarment2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Patterns")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("FIT GARMENT OVERLAY", sBodyText)
        ' The colour named in the text is set with a txt-dkredbold span, so the word is shown in
        ' that class whatever the surrounding row style is.
        InsertHelpRow(
            "Fit Garment Overlay is a visual representation of your drafted style patterns compared to your fit garment patterns.  The fit garment overlay appears as a <span class=""txt-dkredbold"">RED</span> outline on top of the current drafted style patterns.",
            sBodyText)
        sImageName = sImagePath & "Terms\fitgarmentoverlay.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Overlay")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH2("STYLE SKETCHES", sBodyText)
        InsertHelpRow(
            "Style Sketches are a front and back sketch of the selected style options.", sBodyText)
        ' Two bullets add detail to the single row above; the list is closed before the image, as
        ' elsewhere.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "The purpose of these sketches is to demonstrate how the main components (bodice, skirt or pants, collar, pockets, sleeves, and cuffs) will look together.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "Design options such as ease, armhole depth, button size, button width, neckline depth, shoulder pad allowance, pocket size, collar width cuff width, etc. will have no effect on the style sketches.",
                                  sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Terms\stylesketches.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sketches")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("STYLE SUMMARY", sBodyText)
        InsertHelpRow(
            "The Style Summary is a comprehensive list of all the current style options selected and design and fit settings.",
            sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor,
                                  "The Style Summary includes the current body measurements and finished garment measurements.",
                                  sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary also contains the front and back style sketch.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Terms\stylesummary.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Summary")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("GUIDE SHEET", sBodyText)
        InsertHelpRow("The Guide Sheet is a fully illustrated step by step list of sewing instructions for your selected style.", sBodyText)
        ' Taken from screens\ in the learning folder, the same file LearningPM places in its guide
        ' sheet section.
        sImageName = sImagePath & "screens\guidesheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Guide Sheet")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("PATTERN EDITOR", sBodyText)
        InsertHelpRow("Pattern Editor (also called PE) is an advanced CAD feature for editing your patterns into other styles.",
                      sBodyText)
        ' Same pattern editor image as in LearningPM, here with a caption instead of an empty
        ' string.
        sImageName = sImagePath & "screens\patterneditor.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Editor")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("YARDAGE CALCULATOR", sBodyText)
        InsertHelpRow("Yardage Calculator (also called YC) is a tool for creating cutting guides and determine yardage requirements for any width of fabric.",
                      sBodyText)
        sImageName = sImagePath & "screens\yardagecalculator.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Yardage Calculator")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("FOLDER", sBodyText)
        ' The folder location in this row is plain text only; nothing in this method opens or
        ' checks that folder, so the text must be kept in step with where the program actually
        ' writes its backups.
        InsertHelpRow("Folder provides access to the Windows File Manager folder where your program resides and the program's default back up folder in Documents\BrivomexSoftware\PatternMaster.", sBodyText)
        ' Six bullets form one list describing the folder command and what the two opened folders
        ' hold.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Folder on the <span class=""txt-dkbluebold"">HOME</span> screen top panel.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The root folder where your program resides and the program's default back up folder will open.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "In the root folder, you will find all your saved patterns, summaries, and measurement charts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We may ask you to attach and email one or more files found here to us so that we can provide technical support.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The program back up folder will contain a backup of your saved data, patterns, and summaries.  This back up can be used to restore your program's data when reinstalling or moving the program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Close the File Explorer window when finished.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Three folder images follow; the first two each get a divider and the last ends the
        ' article with none.
        sImageName = sImagePath & "terms\folderhome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Folder on Home screen")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "terms\foldersprogram.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "View Program Folders")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "terms\foldersbackup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "View Program Backup Folders")
    End Sub

End Module
