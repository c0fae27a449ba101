Option Explicit On

''' <summary>
''' The printing and fabric articles of the help contents. Each Sub appends one article to the
''' caller's page, as the PEHelp chapters do; nothing here clears sBodyText.
''' </summary>
Friend Module modPEArticles

    Friend Sub CustomPaperSizesArticle(ByRef sBodyText As String)
        InsertHelpH2("Custom Paper Sizes", sBodyText)
        InsertHelpRow("Patterns print at full size over as many pages as they need. Large-format printers and plotters can print a whole pattern on one sheet when the printer knows the paper size.", sBodyText)
        InsertHelpRow("Add the size in the printer's own settings: open the printer properties from the system printer settings, choose custom paper size, and enter the width and length of the roll or sheet.", sBodyText)
        InsertHelpRow("In the print window choose that paper size before printing. Keep the print scale at 100% so that the pattern keeps its exact measurements.", sBodyText)
        InsertHelpNoteHTML("Measure the printed registration square after the first print to check that the printer does not scale the page.", sBodyText)
    End Sub

    Friend Sub PrintingPDFArticle(ByRef sBodyText As String)
        InsertHelpH2("Printing to PDF", sBodyText)
        InsertHelpRow("A PDF file keeps the pattern at full size so that it can be printed later, sent to a print shop or opened on another computer.", sBodyText)
        InsertHelpRow("Choose File, Print and pick a PDF printer driver as the printer. Enter a file name when the driver asks for one.", sBodyText)
        InsertHelpRow("When the PDF is printed, print it at actual size (100%), not fit to page, so that the measurements stay exact.", sBodyText)
    End Sub

    Friend Sub ProjectorPrintingArticle(ByRef sBodyText As String)
        InsertHelpH2("Projecting Your Patterns", sBodyText)
        InsertHelpRow("A projector above the cutting table can show the pattern straight onto the fabric, so that no paper is needed.", sBodyText)
        InsertHelpRow("Draw a grid with Utilities, Grid Settings and project it first. Move and zoom the projector until the grid squares measure their true size on the table.", sBodyText)
        InsertHelpRow("Keep the projector and table in the same place once calibrated, and use Zoom All only after the grid has been checked.", sBodyText)
    End Sub

    Friend Sub PDFDriversArticle(ByRef sBodyText As String)
        InsertHelpH2("Installing a PDF Driver", sBodyText)
        InsertHelpRow("Printing to PDF needs a PDF printer driver. Many systems already have one; look for a PDF printer in the list of printers.", sBodyText)
        InsertHelpRow("If there is none, install a PDF printer driver from a trusted source and restart the program so that it appears in the print window.", sBodyText)
        InsertHelpRow("Set the driver's page size and resolution before printing, and switch off any option that scales pages to fit.", sBodyText)
    End Sub

    Friend Sub TracingPatternsArticle(ByRef sBodyText As String)
        InsertHelpH2("Tracing Patterns", sBodyText)
        InsertHelpRow("A photo or scan of a pattern can be traced into a drawing. Place the image on the tracing layer, then turn on Utilities, Trace Mode.", sBodyText)
        InsertHelpRow("In trace mode the image is locked and new lines are drawn thick and magenta so that they stand out against it. Trace the outline with lines, curves and points.", sBodyText)
        InsertHelpRow("Turn trace mode off when done. The program then offers to delete the image and restores your line settings.", sBodyText)
        InsertHelpNoteHTML("Scale the traced pattern with Calculate and Scale so that a known length on the pattern matches its true measurement.", sBodyText)
    End Sub

    Friend Sub KnitsArticle(ByRef sBodyText As String)
        InsertHelpH2("Adjusting for Knits", sBodyText)
        InsertHelpRow("Knit fabrics stretch, so patterns for knits usually need less ease than patterns for woven fabrics.", sBodyText)
        InsertHelpRow("Measure the stretch of the knit: stretch 10 cm (4 in) of fabric and note how far it reaches. Fabrics with more stretch allow a smaller pattern.", sBodyText)
        InsertHelpRow("Use Transform, Scale to reduce the width of the pieces by a few percent, and check the result against the body measurements before cutting.", sBodyText)
    End Sub

End Module
