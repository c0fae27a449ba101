Option Explicit On

''' <summary>
''' The help index: one entry of help for each item of the index tree (modHelpTrees.SetIndexTree).
''' Items with a full guide or article of their own are written by it; the others get their
''' heading and the help text below. Text is HTML appended to the page being built.
''' </summary>
Module modHelpIndex

    ''' <summary>
    ''' Maps the text of an index tree item to its one-paragraph help. The default string comparer
    ''' is used, so a lookup matches only when the key has the exact spelling and case of the node's
    ''' text. The collection initializer adds each pair in turn, and Add throws on a key that is
    ''' already present, so a repeated key makes the module fail the first time it is used. Each key
    ''' must therefore be unique. The text is inserted as it stands by InsertHelpRow.
    ''' </summary>
    Private ReadOnly dictIndex As New Dictionary(Of String, String) From {
        {"Active Chart", "The active chart is the measurement chart the patterns are drafted from.  Its name shows in the main window's status bar.  Open a chart on the Measurements screen to make it active; a chart marked inactive is hidden from the chart list unless Show All Charts is ticked."},
        {"Active Style", "A saved style is active when Style Active is ticked in the Style Catalog.  Inactive styles stay in the database but are left out of the catalog unless Show All Styles is set in the program settings."},
        {"Alerts", "Alerts are the messages the program shows while you work, such as a reminder to save or a notice that an update is available.  Turn them on or off on the Alerts tab of the Settings screen."},
        {"Articles", "The Articles tab of the Help window lists articles on fitting, printing, fabrics and the anatomy of garment parts.  Click a title to read it; Print prints the article."},
        {"Assembling Patterns", "Printed patterns are tiled over several pages.  Trim the pages on the registration marks, match the marks and tape the pages together before cutting out the pattern pieces."},
        {"Back Up Files", "Your charts, styles and defaults are kept in the Databases folder.  The program copies the charts database to the BackUp folder (or the backup folder chosen in the settings) each time it closes.  Copy the Charts, Patterns, Summaries and Databases folders to a safe place regularly."},
        {"Calibration Square", "The calibration square printed with a pattern measures exactly 2 inches (5 cm).  Measure it after printing: if it is not exact, check that the printer is set to print at 100% with no page scaling."},
        {"Chart Photos", "Up to three photos (front, side and back) can be kept with each measurement chart.  Open them on the Photos tab of the Measurements screen; they are resized to 240 pixels wide and saved in the Charts\Photos folder."},
        {"Chart Summary", "The Summary tab of the Measurements screen shows the chart as it will print: the client's name, the date, the units, the body measurements and any optional measurements and notes."},
        {"Classic Interface Toolbar", "In the classic interface the toolbar above the patterns opens the measurement charts, the defaults, saving, printing, the guide sheet, the overlay, zooms, full screen view and help."},
        {"Client Information", "The client's name, contact details, notes and photo are kept with the client record and printed on the client summary."},
        {"Collars Tab", "The Collars tab holds the collar settings of the style: collar width, points, spread, band width and height, and the lapel and notch sizes for notched and shawl collars."},
        {"Compare Patterns", "Turn on the fit garment overlay to see the fitting pattern under the style's pattern pieces and compare the two."},
        {"Components", "A style is drafted in components: the torso, collar, sleeve, pocket, lower (skirt or pants) and facing pieces.  Each component is drawn on its own layer and colour."},
        {"Darts Tab", "The Darts tab sets the dart width, the dart point positions and the upper and lower dart lengths of the front and back."},
        {"Decimal Chart", "The decimal chart lists the fractions of an inch with their decimal values, for entering measurements and settings in decimals."},
        {"Deactivating Program", "To move the program to another computer, deactivate it first on the Activation tab of the Settings screen; this frees the product key for the new computer."},
        {"Default Program Settings", "The program settings (units, skin, interface, paths, reminders) are kept in the charts database and restored each time the program starts."},
        {"Default Style Settings", "The default style settings are the design settings (eases, seam and hem allowances, collar, sleeve and pocket sizes) a new style starts from.  Reset them to the factory settings with Reset Defaults."},
        {"Defaults Tab", "The Defaults tab shows the fit defaults of the current garment type.  Changes are kept for every style of that garment type."},
        {"Delete Chart", "Select a chart in the chart list and press Delete to remove it with its optional measurements and photos.  A deleted chart cannot be restored except from a backup."},
        {"Delete Patterns", "Delete a pattern file from the Open Files window with the Delete button.  The file is removed from the disk."},
        {"Delete Style", "Select a style in the Style Catalog and press Delete to remove its record, summaries, pictures and pattern files."},
        {"Fit and Design Settings", "Fit settings shape the garment to the body (neck, shoulder, darts, crotch); design settings shape the style (ease, lengths, collars, sleeves, pockets).  Both are kept per garment type."},
        {"Designer Interface", "The designer interface leads you through a style step by step: pick the style, then each option (necklines, closures, darts, sleeves, collars, hems).  Press Next and Back to move between steps and Draft to draft the patterns."},
        {"Designer Interface Toolbar", "The designer toolbar has Home, Measurements, Reset, Back, Next, Preview, Draft, Sort and Help."},
        {"Designing Styles", "Start from a main style in the designer, choose its options, then draft the patterns.  The front and back sketches change with each choice."},
        {"Details Tab", "The Details tab sets the details of a style: extensions, button stand, pleats, vents, belts and trims."},
        {"Dimensions Tab", "The Dimensions tab lists the finished garment dimensions (lengths and circumferences) of the drafted style."},
        {"Display Units", "Measurements and settings are shown in inches or centimetres.  Change the units on the Settings screen; values are converted, not re-entered."},
        {"Ease Chart", "The ease chart lists the ease added at the chest, waist and hip for each fit, from close fitting to oversized."},
        {"Edit Patterns", "Open a saved pattern in the Pattern Editor to change it with the drawing tools."},
        {"Edit Style Record", "In the Style Catalog, change a style's description, fabrics, notes and photos, then press Update to save them."},
        {"Edit Layout Details", "The layout details of a style (fabric width, length, selvages and swatch) are edited in the Yardage Calculator."},
        {"Enter Measurements", "Type each measurement in its box on the Measurements screen.  The help beside the boxes shows how to take the measurement selected."},
        {"Error Messages", "When something fails the program shows a message and records it in the error log (error.txt in the program folder).  Send the log to technical support with your ticket."},
        {"Files and File Types", "Patterns are saved as .las files, summaries as .docx and .pdf, measurement charts as .docx and .pdf, and layouts as .lyt files."},
        {"Fit Garments", "Fit garments (slopers) are the basic fitting patterns: shirt, pants, leotard, dress and skirt.  Sew a fit garment first to check and adjust the fit defaults."},
        {"Fit Help", "The Get Fit tab of the Help window explains how to read the fit of a fit garment and which settings change it."},
        {"Fit Garment Overlay", "The overlay draws the fit garment under the style's patterns.  Turn it on or off with the overlay button."},
        {"Fit Garment Overlay Settings", "The overlay is drawn in the fit garment's own colours.  Print Overlay on the save screen includes it on the printed patterns."},
        {"Folders", "The program keeps its files in folders beside it: Charts, Patterns, Summaries, Layouts, Databases, Contents, Drawings and Help."},
        {"Full Screen", "Full screen view shows the pattern pieces over the whole window, with the drawing tools for measuring and checking."},
        {"Garment Dimensions", "Garment dimensions are the finished measurements of the drafted garment, shown on the Dimensions tab and in the summary."},
        {"Get Fit", "The Get Fit articles describe fitting problems by body area and the settings that correct them."},
        {"Guide Sheets", "The guide sheet lists the pieces to cut and the sewing steps of the style, with pictures.  Open it with the Guide Sheet button; it can be printed or saved."},
        {"Home Screen", "The Home screen is the starting point: design a style, open measurements, the style catalog, wild styles, the pattern editor, the yardage calculator, settings and help."},
        {"Interface Mode", "Choose the designer interface (step by step) or the classic interface (all settings on tabs) on the Settings screen."},
        {"Knit Fabrics", "Choose the stretch type of the fabric for knit styles; the pattern is reduced by the stretch of the fabric."},
        {"Measure Patterns", "Use the measuring tools in full screen view to measure a line, a curve or the distance between two points of a pattern."},
        {"Measurement Charts", "A measurement chart holds a client's body measurements.  Create, open, save, print and delete charts on the Measurements screen."},
        {"Measurement/Fit Help", "The measuring guide shows how to take each measurement; the fit guide how to check the fit."},
        {"Measurement Notes", "Notes about the client and the measurements are kept with the chart and printed on the chart summary."},
        {"Measuring Videos", "The Videos tab of the Help window plays the measuring videos."},
        {"Moving to New Computer", "Deactivate the program, copy the Charts, Patterns, Summaries, Layouts and Databases folders, install the program on the new computer and activate it there."},
        {"Notes", "Notes can be kept with a chart, a style and the fit defaults.  They are printed on the matching summary."},
        {"Open/Edit Patterns", "Open a saved pattern file from the Open Files window (folder tree, preview, Open)."},
        {"Open/Edit Style", "Open a saved style from the Style Catalog to view its summary, patterns, guide sheet and yardage."},
        {"Open Program Folder", "The Folder button of the Open Files window opens the selected folder in the file manager."},
        {"Optional Data", "Optional data are the extra measurements of a chart: lengths, bust, high hip and up to ten measurements of your own."},
        {"Optional Measurements", "Optional measurements are entered on the Optional tab of the Measurements screen and printed on the chart when Optional Data is set."},
        {"Overlay Tab", "The Overlay settings choose whether the fit garment is shown and printed under the style."},
        {"Patterns Tab", "The Patterns tab shows the drafted pattern pieces of the style."},
        {"PDF Files", "Summaries, charts and patterns can be saved as PDF files to print elsewhere or send by e-mail."},
        {"Photos", "Style photos (front, back, side, swatch) are kept with the style in the Summaries folder; chart photos with the chart in Charts\Photos."},
        {"Pockets Tab", "The Pockets tab chooses up to eight pockets and their sizes, and the integrated pocket with its depth and opening."},
        {"Print Guide Sheet", "Print the guide sheet from the guide sheet screen with Print."},
        {"Product Key", "Enter the product key on the Activation tab of the Settings screen to end evaluation mode."},
        {"Print Summary", "Print the style summary from the save screen or the Style Catalog."},
        {"Product Deactivation", "Deactivation frees the product key of this computer; the program returns to evaluation mode."},
        {"Program Alerts", "Program alerts tell of updates and of steps still to do.  Turn them on or off on the Alerts tab of the settings."},
        {"Program Guide", "The program guide (Help window, Contents tab) describes every screen of the program."},
        {"Program Settings", "The Settings screen holds the units, interface, skin, text, reminders, updates, activation and the upgrade wizard."},
        {"Program Updates", "With an internet connection the program checks for updates at start; the Updates tab of the settings downloads them."},
        {"Registration Marks", "Registration marks printed at the page corners line the tiled pages up when the pattern is assembled."},
        {"Release Notes", "The release notes list what changed in each update.  Open them from the Updates tab of the settings."},
        {"Reminders", "Reminders are your own notes shown when a screen opens (home, defaults, measurements, garments).  Set up to five on the Reminders tab of the settings."},
        {"Reprint Patterns", "Reprint prints the patterns of a saved style again without drafting it."},
        {"Reset Defaults", "Reset Defaults deletes your saved fit and design defaults of the garment type and loads the factory settings."},
        {"Restore Files", "To restore files, copy them back from your backup into the program's folders while the program is closed."},
        {"Save Measurements", "Save stores the chart in the database and writes the chart's summary to the Charts folder."},
        {"Save Patterns", "Saving a style saves its patterns to the Patterns folder of its garment type."},
        {"Save Style", "Save Style stores the style's choices and settings under its name, with its summary, patterns and sketches."},
        {"Save Summary", "The summary of a saved style is written to the Summaries folder as .docx and .pdf."},
        {"Send Chart", "Send attaches the chart's PDF to an e-mail."},
        {"Send Summary", "The summary's PDF can be sent by e-mail from the save screen."},
        {"Settings", "Settings change the fit and design of the style; see the Settings tab of the Help window for each one."},
        {"Settings Help", "The Settings tab of the Help window explains every setting in alphabetical order."},
        {"Sewing Help", "The Sewing Help tab of the Help window holds the sewing dictionary."},
        {"Show Full Screen", "The full screen button shows the patterns over the whole window."},
        {"Sketches", "The front and back sketches show the style as it will look; they change with each choice."},
        {"Skins", "The skin is the colour scheme of the program's windows.  Choose it on the Settings screen."},
        {"Sleeves Tab", "The Sleeves tab sets the sleeve length, cap height and ease, hem, elbow and cuff sizes."},
        {"Stretch Gauge", "Stretch a 4 inch (10 cm) piece of the fabric along the gauge to find its stretch type."},
        {"Style Catalog", "The Style Catalog lists the saved styles by garment type with their pictures, summaries, patterns, guide sheets and yardage."},
        {"Style Components", "The components of a style are its pattern pieces: torso, collar, sleeve, pocket, lower and facing."},
        {"Style Editor", "The style editor (the garment screens) shows all the settings of a style on tabs."},
        {"Style Settings", "The style settings are the design settings of the current style."},
        {"Style Tab", "The Style tab lists the main styles and the options of the garment type."},
        {"Style Sketches", "Style sketches are saved with a style as its front and back pictures."},
        {"Style Summary", "The style summary lists the style's choices, settings and measurements, with its sketches and photos."},
        {"Summary Editor", "The summary editor opens a summary or chart as a document to edit, print or save as .docx, .rtf or .pdf."},
        {"Support Ticket", "The Technical Support screen writes a support ticket with your details, the problem and the error log; without a connection it is saved to TechSupport.txt in the program folder."},
        {"System Settings", "The system settings are kept in the charts database; the program's own folders must stay beside it."},
        {"Tabs", "The garment screens group their settings on tabs: Style, Defaults, Darts, Collars, Sleeves, Pockets, Details, Summary and Dimensions."},
        {"Technical Support", "Open Technical Support from the Help window to send a support ticket."},
        {"Text Settings", "The text settings choose the font and height of the text on the patterns."},
        {"Touch Screen Mode", "Touch screen mode enlarges the buttons for use on a touch screen."},
        {"Units", "Choose inches or centimetres for the measurements and settings."},
        {"Updates", "Updates are downloaded from the Updates tab of the settings."},
        {"Videos", "The Videos tab plays the program's videos."},
        {"View Menu", "The view buttons zoom to the whole drawing or to a window."},
        {"Wild Styles", "Wild Styles are ready-made styles to open, draft and change."},
        {"Zooms", "Zoom All shows the whole drawing; Zoom Window zooms to the window you drag."}}

    ''' <summary>
    ''' Appends the help of one index item (sHelpItem, the node's text) to sBodyText.
    ''' </summary>
    Friend Sub GetIndexHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        ' Receives the paragraph found by TryGetValue in the Case Else branch. It is read only
        ' when that lookup succeeds, so its starting value of Nothing is never written to the
        ' page.
        Dim sText As String = Nothing

        ' The cases are tried from top to bottom, and the first match wins. An item named in one
        ' of the specific cases goes to its own guide or article writer, which builds the whole
        ' entry, so this routine adds no heading for it and never consults dictIndex. Any other
        ' item falls through to Case Else.
        Select Case sHelpItem
            ' Calls the classic interface writer with the page text passed ByRef. The writer
            ' appends to the page being built rather than replacing it.
            Case "Classic Interface"
                ClassicDesignerInterface(sBodyText)
            ' Both index items open the same pattern printing help. Renaming either node in the
            ' index tree means changing this list to match.
            Case "Print Style", "Print Screen"
                PrintPatterns(sBodyText)
            ' The yardage calculator guide covers both the tool and the task, so two index items
            ' lead to the same writer.
            Case "Yardage Calculator", "Calculating Yardage"
                YCHelpGuide(sBodyText)
            ' Each article case below passes sBodyText on to its writer. Whatever those routines
            ' append ends up in the caller's page string.
            Case "Custom Paper Sizes"
                CustomPaperSizesArticle(sBodyText)
            Case "Printing to PDF"
                PrintingPDFArticle(sBodyText)
            Case "Upgrade Wizard"
                UpgradingArticle(sBodyText)
            Case "Error Messages"
                ErrorsArticle(sBodyText)
            ' Handles a call made with no item, such as when no node is selected. A short prompt
            ' is written without any heading, so the page is never left blank.
            Case Nothing, String.Empty
                InsertHelpRow("Choose a topic in the Contents or the Index to read its help.", sBodyText)
            ' Every remaining item gets a heading made from its own text, written before the body.
            ' This happens whether or not help is found, so a page for an unknown item still shows
            ' which item was chosen.
            Case Else
                InsertHelpH1(sHelpItem, sBodyText)
                ' A single lookup both tests for the key and fetches its text. For example,
                ' "Zooms" finds its paragraph, and the page becomes the heading "Zooms" followed
                ' by that one row.
                If dictIndex.TryGetValue(sHelpItem, sText) Then
                    InsertHelpRow(sText, sBodyText)
                Else
                    ' Reached when the node text has no dictIndex key, for instance because of a
                    ' different spelling or case. The heading is still followed by a row, so the
                    ' entry keeps the same shape as a found one.
                    InsertHelpRow("There is no help for this item.", sBodyText)
                End If
        End Select
    End Sub

End Module
