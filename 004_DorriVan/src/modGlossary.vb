Option Explicit On

Imports System.Drawing
Imports System.IO

''' <summary>
''' Builds the sewing dictionary help page. State shared between routines lives in module fields, so
''' GenerateGlossaryHTML is the entry point and sets everything the other two routines read.
''' </summary>
Module modGlossary

#Region " Constant and Global Variable Definitions "

    ''' <summary>
    ''' Cleared at the start of each GenerateGlossaryHTML call. Every helper appends to it in page
    ''' order, so the order of calls there is the order of the HTML. As a single module-level field,
    ''' it supports only one page build at a time.
    ''' </summary>
    Private sBodyText As String      'Used to build continuous text string for HTML
    ''' <summary>
    ''' Set by every Case branch, including String.Empty for terms with no picture. Because it is
    ''' module-level and survives between calls, a branch that skipped the assignment would show the
    ''' previous term's image.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Column span for the list rows built in GetGlossaryItem. PlaceGlossaryImageBelow writes the
    ''' same value 3 literally for the image row, so change both together. GenerateGlossaryHTML
    ''' hides this field with a local of the same name.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Reassigned from the print flag on every GenerateGlossaryHTML call, so this starting value
    ''' never reaches a page.
    ''' </summary>
    Private sCSSFile As String = "css\help.css"

#End Region

#Region " Main Glossary Routine "

    ''' <summary>
    ''' Builds the whole page for one term and writes it to Contents\HTML\Glossary.htm under
    ''' gsSystemPath, replacing the previous page. The steps all append to one string, so they must
    ''' stay in this order: head, logo, heading, term body with image row, table end, footer,
    ''' document end. The file name is fixed, so only the most recently generated term exists on
    ''' disk.
    ''' </summary>
    Friend Sub GenerateGlossaryHTML(ByVal sDictItem As String, ByVal bPrintMode As Boolean)

#Region " Variable Declarations "

        ' This local hides the module-level sColSpan for this routine only. The page heading
        ' therefore spans 2 columns, while rows added in GetGlossaryItem and
        ' PlaceGlossaryImageBelow span 3.
        Dim sColSpan As String = "2"

#End Region

        'Clear out the body text string
        sBodyText = String.Empty

        'Initialize the step counter
        giGlossaryStepCounter = 0

        ' Must be set before GetGlossaryItem runs. PlaceGlossaryImageBelow reads it to choose both
        ' the max image width and the centring markup.
        gbPrintDoc = bPrintMode

        'Reset the css file selection if printer friendly
        If bPrintMode Then sCSSFile = "css\helpprintdoc.css" Else sCSSFile = "css\help.css"

        'Insert the head html  < head > < meta ...  ... </ head >
        InsertHTMLHeadHTML("Glossary", sCSSFile, sBodyText)

        'Place the logo image
        PlaceLogoImageHTML(sBodyText)

        'Insert the help page heading
        InsertTableHeadingHTML("Sewing Dictionary", gsBlueDivider, sColSpan, sBodyText)

        'Create the glossary item
        GetGlossaryItem(sDictItem, sBodyText)

        'End the html table
        EndHTMLTableHTML(sBodyText)

        'Insert the footer and logo link
        InsertGSFooterHTML(sBodyText)

        'End the html document
        EndHTMLDoc(sBodyText)

        'Write out the HTML file to a text file
        Using File As StreamWriter = New StreamWriter(gsSystemPath & "\Contents\HTML\Glossary.htm", False)
            ' Opening the StreamWriter with append set to False overwrites any existing
            ' Glossary.htm. The text is written as UTF-8 without a byte order mark. WriteLine adds
            ' one line break after the whole body. The folder must already exist; a missing folder
            ' throws instead of being created.
            Dim fileline As String = sBodyText
            ' Inside this Using block, File names the StreamWriter declared just above rather than
            ' System.IO.File, so File.WriteLine writes the page text. End Using disposes the
            ' writer, which flushes and closes the file even if WriteLine throws. The path is the
            ' same for every term and for both print modes, so a print-friendly build replaces the
            ' screen page and the reverse.
            File.WriteLine(fileline)
        End Using

    End Sub

#End Region

#Region " Glossary Item Generators "

    ''' <summary>
    ''' Writes the heading, text and lists for one term, then the illustration if the branch names
    ''' one. The sBodyText parameter is ByRef and hides the module field of the same name, so text
    ''' goes into whatever string the caller passes. The image row from PlaceGlossaryImageBelow
    ''' always goes into the module field. GenerateGlossaryHTML passes that field itself, so text
    ''' and image end up in one string. A caller passing any other string would get the text without
    ''' the image row. Inside this routine sColSpan is the module-level "3".
    ''' </summary>
    Friend Sub GetGlossaryItem(ByVal sDictItem As String, ByRef sBodyText As String)

        ' Keys must arrive spelled exactly as the Case labels. That includes "Top stitch", "right
        ' side (RS)" and "wrong side (WS)", and the " - " form of grouped entries such as "hem -
        ' folded" or "zippers - lapped". Any other value, including Nothing or an empty string,
        ' falls to Case Else.
        Select Case sDictItem
            ' Each Case branch has the same shape: set sImageName (or clear it), add a heading,
            ' then add paragraphs, lists or notes. No branch writes its own picture. The single If
            ' after End Select places whatever path sImageName holds, so the image row always
            ' comes after all of the branch's text.
            Case "armscye"
                ' GuideSheets is joined to the relative name with no separator added, so it must
                ' already end with a backslash. Otherwise the combined path fails File.Exists in
                ' PlaceGlossaryImageBelow and the page has no picture, with no error raised.
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Armscye.png"

                ' Headings are literal strings, separate from the Case keys, so the displayed
                ' title can differ in wording or case from the key that selects it. Renaming a key
                ' does not change the title, and editing a title does not change which key reaches
                ' it.
                InsertHelpH1("Armscye", sBodyText)
                ' A plain definition is a single InsertGlossaryLineHTML call holding the whole
                ' paragraph. It opens no list, so nothing has to be closed before the Select ends
                ' and the image row is appended.
                InsertGlossaryLineHTML("The armscye is another term for armhole.  It is that part of the garment that the sleeve or armhole facing will sew into during construction.  Armscye openings can be finished with sleeves, facings, bias bindings, or decorative serging.", sBodyText)

            ' Builds a heading, a two-bullet list and two notes. The two bullets match the first
            ' two bullets under "sleeve markings" word for word, so a wording change there should
            ' be mirrored here.
            Case "armscye markings"
                ' This name, MarkingSymbols.png, and the one in the "marking symbols" branch,
                ' markingsymbols.png, differ only in letter case. Whether they resolve to one file
                ' or to two depends on how the file system treats case.
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\MarkingSymbols.png"

                ' The heading capitalises both words while the key "armscye markings" is lower
                ' case; only the key has to match what callers pass in.
                InsertHelpH1("Armscye Markings", sBodyText)
                ' Each CreateBulletListRowHTML must be matched by EndBulletListRowHTML before the
                ' next list, heading or note is added. Numbered lists pair
                ' CreateNumberedListRowHTML with EndNumberedListRowHTML the same way.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' The colour for this arrow is whatever GetArrowColor() returns when the line
                ' runs. Other bullets in this file pass literal names such as "green" or "gold"
                ' instead, so only the GetArrowColor bullets change colour if that function
                ' changes.
                AppendBulletItemHTMLArrow(GetArrowColor(), "The FRONT ARMHOLE and FRONT SLEEVE CAP will be marked with a filled rectangle.", sBodyText)
                ' Both bullets here take their colour from GetArrowColor, with no literal colour
                ' anywhere in this list.
                AppendBulletItemHTMLArrow(GetArrowColor(), "The BACK ARMHOLE and BACK SLEEVE CAP will be marked with a filled circle.", sBodyText)
                ' Closing the list here, before the notes, keeps the two notes outside the bullet
                ' list markup.
                EndBulletListRowHTML(sBodyText)

                ' These two notes appear word for word under "marking symbols" as well; edit both
                ' places together.
                InsertGSNoteHTML("The armscye markings indicate the front and back patterns.  They are not matched together.  They are matched with markings on the sleeve cap.", sBodyText)
                ' Notes are appended after the list is closed and before End Select, so on the
                ' finished page they sit between the bullets and the image row from
                ' PlaceGlossaryImageBelow.
                InsertGSNoteHTML("Ease stitching for the sleeve cap is sewn between the two small dots on the front and back sleeve cap.", sBodyText)

            ' One paragraph plus its own picture. The text is a fixed literal and takes nothing
            ' from the style or unit routines, unlike entries that call SetUnitTextPositions.
            Case "back stitch"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\backstitch.png"

                ' The heading uses two words, "Back Stitch", while the paragraph below writes
                ' "back stitching" and "back stitch"; only the Case key governs lookup.
                InsertHelpH1("Back Stitch", sBodyText)
                InsertGlossaryLineHTML("Back stitching is placed at the beginning and end of a seam to anchor the stitching.  To back stitch, place the sewing machine in reverse and sew a few stitches backward.", sBodyText)

            ' One paragraph with its own picture. The "universal needles" entry describes the
            ' contrasting needle type, and "needles" sends readers to both.
            Case "ball point needles"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ballpointneedle.png"

                ' The key is lower case and the heading title-cased. Callers must send the exact
                ' lower-case key.
                InsertHelpH1("Ball Point Needles", sBodyText)
                InsertGlossaryLineHTML("Ball point needles are used for sewing knit fabrics and are made to penetrate the fabric by pushing the yarns apart instead of breaking them to create a hole.  Ball point needles will not cause runs in knit fabrics since it does not break the yarns of the fabric.", sBodyText)

            ' One paragraph with its own picture. The "stitch width" entry also mentions bar
            ' tacks, so the two texts describe the same stitch from different sides.
            Case "bar tack"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\bartack.png"

                InsertHelpH1("Bar Tack", sBodyText)
                InsertGlossaryLineHTML("Bar tacks are very closely sewn stitches usually in a zig zag pattern with a short stitch length.  Bar tacks are used to reinforce the ends of buttonholes, reinforce pocket corners, and attach belt loops.", sBodyText)

            ' One paragraph defining basting stitches. The picture is shared with three other
            ' entries, as the comment below notes.
            Case "basting stitches"
                ' stitchlengths.png is shared with the regular stitches, reinforcement stitches
                ' and stitch length entries, so changing that file changes all four pages.
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\stitchlengths.png"

                InsertHelpH1("Basting Stitches", sBodyText)
                ' The paragraph is a single long literal with sentences separated by two spaces,
                ' which is the spacing used throughout this file.
                InsertGlossaryLineHTML("Basting stitches are long temporary stitches used for holding sections of a sewing project in place prior to permanent stitching.  They are usually removed once the permanent stitching is in place.  Basting stitches are made on a sewing machine by increasing the stitch length to sew fewer than 4 to 6 stitches per inch.  Basting stitches are also used for easing and gathering longer seams to shorter seams.", sBodyText)

            ' Shares grainline.png with the "grainline" entry, so both pages show the same
            ' illustration.
            Case "bias grainline"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\grainline.png"

                ' The heading keeps "grainline" in lower case, unlike most headings in this file,
                ' which capitalise each word.
                InsertHelpH1("Bias grainline", sBodyText)
                InsertGlossaryLineHTML("When the fabric is folded with the lengthwise yarns placed at a 45 degree angle to the crosswise yarns, the bias grainline is created.  The bias grain has the greatest amount of stretch or give in a woven fabric.  Pattern grainlines can be placed on the bias to create a variety of draping effects.", sBodyText)

            ' One paragraph with its own picture, biasbinding.png.
            Case "bias binding"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\biasbinding.png"

                InsertHelpH1("Bias Binding", sBodyText)
                InsertGlossaryLineHTML("Bias bindings are strips of fabric cut on the bias with the edges turned under and pressed.  Bias bindings are often used for facings and seam finishes when there is a need for stretch or to accommodate curved seams.", sBodyText)

            ' The key is "blind hem" but the heading adds "Stitch", so the page title is longer
            ' than the term the caller selected.
            Case "blind hem"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\blindhem.png"

                InsertHelpH1("Blind Hem Stitch", sBodyText)
                InsertGlossaryLineHTML("Blind hem stitches are stitches that are not meant to be seen on the right side of the fabric and used to create invisible hems. Blind hemming is done by picking up one thread of the fabric and can be done by hand or machine.", sBodyText)

            ' One paragraph with its own picture. The text ties the number of diagonal stitches to
            ' fabric weight: one for light, two for medium and three for heavy.
            Case "blunting"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\blunting.png"

                InsertHelpH1("Blunting", sBodyText)
                InsertGlossaryLineHTML("Blunting a corner is the technique of stitching diagonally across the corner for 1 to 3 stitches depending upon the weight of the fabric.  The diagonal stitches allow room for the seam allowance fabric at the corner and give the appearance of a sharp point when the corner is pulled out.  The seam allowance is also trimmed diagonally across the corner to remove bulk.  Take one stitch across the corner for light weight fabrics; two stitches for medium weight fabrics; and three stitches for heavy weight fabrics.", sBodyText)

            ' One paragraph with its own picture, boning.png.
            Case "boning"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\boning.png"

                InsertHelpH1("Boning", sBodyText)
                InsertGlossaryLineHTML("Boning is a stiff plastic strip used in formal wear, weddding gowns and garments such as corsets or historic costumes to shape and mold the garment to the body and keep it relatively stiff.  It is stitched to the lining seam allowances for each vertical seam in the garment or can be inserted into seam allowances that have been stitched together.", sBodyText)

            ' Builds two bullet lists under one heading, with a picture chosen from the CLOSURES
            ' folder rather than GLOSSARY. The picture depends on udtStyle, so the same key can
            ' produce a different page for different styles.
            Case "buttonholes"
                ' Only the Unisex gender gets the unfitted picture. Every other gender value,
                ' including any added later, gets the fitted one.
                If udtStyle.Gender = eGender.Unisex Then
                    ' Both buttonhole pictures live under CLOSURES, so they sit beside the other
                    ' closure illustrations, not the glossary ones.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonholesUnfitted.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonholesFitted.png"
                End If

                ' Unlike most headed entries, no paragraph follows this heading; the two bullet
                ' lists carry all the text.
                InsertHelpH1("Buttonholes", sBodyText)
                ' The first list holds general rules. Its arrow colours run GetArrowColor,
                ' GetArrowColor, green, purple, pink, so the literal colours mark the third to
                ' fifth bullets.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Buttons and buttonholes can be used as both functional and decorative elements.", sBodyText)
                ' The text is split over two source lines with & and a line continuation. The
                ' pieces are joined with no space added, so any spacing between words must sit
                ' inside one of the quoted pieces.
                AppendBulletItemHTMLArrow(GetArrowColor(), "When placing buttonholes, it is important to consider both the placement points so that they hold the " & _
                                          "garment securely in key places and the spacing and number of buttons such that they create a pleasing design detail.", sBodyText)
                ' A literal colour name goes straight to AppendBulletItemHTMLArrow. This branch
                ' uses purple and pink, which no other entry in this file uses.
                AppendBulletItemHTMLArrow("green", "Horizontal buttonholes stay closed better.", sBodyText)
                AppendBulletItemHTMLArrow("purple", "Vertical buttonholes are most often found on the dress shirt placket and the hidden placket closure.", sBodyText)
                AppendBulletItemHTMLArrow("pink", "Buttonholes are placed on the right side on women's clothing and the left side on men's clothing on all garments that close in the front.", sBodyText)
                ' The first list must close here, before the second list opens, so each Create
                ' call has its matching End.
                EndBulletListRowHTML(sBodyText)

                ' The second list holds placement rules. Its seven bullets run GetArrowColor,
                ' GetArrowColor, green, purple, pink, gold, gray.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The button placement line is usually the center front or center back line of the garment.", sBodyText)
                ' The bullet text is built at page-build time from whatever SetUnitTextPositions
                ' returns for the pair "1/8" and "0.25". The same pair appears in edge stitching,
                ' gathering, flat-felled and French seams, so all of those pages show the same
                ' figure.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Horizontal buttonholes are marked to extend " & SetUnitTextPositions("1/8", "0.25") & " beyond the button placement line (center front or center back).", sBodyText)
                AppendBulletItemHTMLArrow("green", "Vertical buttonholes are placed directly on the button placement line.", sBodyText)
                ' One bullet makes two SetUnitTextPositions calls, each with its own pair, and
                ' splices both results into the sentence between literal pieces.
                AppendBulletItemHTMLArrow("purple", "The key placement points for buttonholes are " & SetUnitTextPositions("3/8", "1") & _
                                          " below the base of the neck, " & SetUnitTextPositions("1/2", "1.25") & " below the fullest part of the bust and at the waistline.  The rest of the " & _
                                          "desired number of buttons are evenly spaced between these points.", sBodyText)
                ' Pink here is the fifth bullet in this list, matching the pink fifth bullet of
                ' the first list.
                AppendBulletItemHTMLArrow("pink", "The last buttonhole must be placed above the bulk of the hemline.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "The spacing between the waistline and the bottom button should be similar to the button spacing on the bodice.", sBodyText)
                ' Gray is the last literal colour in the sequence used in this list.
                AppendBulletItemHTMLArrow("gray", "It is also important to make buttonholes to the exact length needed so that the buttons slide " & _
                                          "through easily.  The length of the buttonhole is determined by adding together the diameter of the button and the button thickness.", sBodyText)
                ' Closes the second list. With both lists closed, no open list markup is left when
                ' the picture row is appended after the Select.
                EndBulletListRowHTML(sBodyText)

            ' One paragraph with a measurement from SetUnitTextPositions, plus its own picture.
            Case "casing"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\casing.png"

                InsertHelpH1("Casing", sBodyText)
                ' The paragraph is four concatenated literals around one SetUnitTextPositions
                ' call. The spaces at the joins sit inside the literals, so they must stay when
                ' the text is edited.
                InsertGlossaryLineHTML("A casing is a fabric tunnel used to enclose elastic or drawstrings.  There are two types of casings - cut on and sewn on.  A cut on casing is an extension of the garment " & _
                                       "folded over and stitched down.  A sewn on casing is an separate piece of fabric sewn to the cut edge.  The casing should be at least " & _
                                       SetUnitTextPositions("1/4", "0.6") & " wider than the elastic or drawstring cording.  Casings can also be created with a heading - " & _
                                       "extra width added to create a ruffled effect above the casing seam line.", sBodyText)

            ' One paragraph with its own picture. The measurement in the middle comes from
            ' SetUnitTextPositions("1/2", "1.25"), the same pair used for the catch stitch spacing
            ' and in buttonholes and the lining hem.
            Case "catch stitch"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\catchstitch.png"

                InsertHelpH1("Catch Stitch", sBodyText)
                ' The stitch direction given here, left to right, is the opposite of the slip
                ' stitch entry, which works right to left.
                InsertGlossaryLineHTML("Catch stitches are worked from left to right with the hem folded back and the needle pointing to the left.  " & _
                                       "A small stitch is taken through 2 or 3 threads in the garment and then a small stitch is taken in the fold of the hem " & SetUnitTextPositions("1/2", "1.25") & _
                                       " to the right of the preceding stitch.  Slight slack should be allowed between the stitches.", sBodyText)

            ' Uses GLOSSARY\cleanfinish.png, a different file from the Hemlines\HemCleanFinish.png
            ' used by "hem - clean finish". The two entries therefore show different pictures.
            Case "clean finish"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\cleanfinish.png"

                InsertHelpH1("Clean Finish", sBodyText)
                ' The "1/2 of the hem width" here is fixed text, not passed through
                ' SetUnitTextPositions, so it reads the same whatever that routine returns.
                InsertGlossaryLineHTML("A clean finished hem, encases the raw edge inside the folds of the hem.  To clean finish a hem, turn up 1/2 of the hem width and press.  Turn up the " & _
                                       "remaining hem width and press and stitch close to the folded edge.", sBodyText)

            ' The key is "clipping seams" but the heading is just "Clipping". The matching entry
            ' for outward curves is "notching seams".
            Case "clipping seams"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\clipping.png"

                InsertHelpH1("Clipping", sBodyText)
                ' The paragraph covers concave (inward) curves; "notching seams" covers convex
                ' curves with parallel wording.
                InsertGlossaryLineHTML("Clipping is a small cut or slit in the seam allowance of a concave or inward curved seam. " & _
                                       "Clipping is used to allow the curved seam to lie flat when pressed.  Use as few clips a possible to maintain the strength of the seam.", sBodyText)

            ' Shares patternlines.png with the "seam line" entry.
            Case "cutting line"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\patternlines.png"

                InsertHelpH1("Cutting Line", sBodyText)
                ' A one-sentence definition, the shortest form a branch takes apart from the
                ' entries with an empty paragraph.
                InsertGlossaryLineHTML("The cutting line on a pattern is the outermost boundary of the pattern around which it is cut.", sBodyText)

            ' The longest branch: a paragraph, then three sections each opened with InsertHelpH2
            ' and each holding one bullet list. It is the only branch that uses InsertHelpH2;
            ' other sectioned entries use InsertHelpH1 for their sub-headings.
            Case "darts"
                ' No picture is assigned before the heading here. sImageName still holds the
                ' previous call's value until the assignment after the last list.
                InsertHelpH1("Darts", sBodyText)
                ' The opening paragraph is a single literal with no measurements.
                InsertGlossaryLineHTML("Darts are the primary device used to shape 2-D fabric to the 3-D contours of the body.  Darts are typically sewn in the same manner regardless of their location.", sBodyText)

                ' Section headings here use H2, so they render below the H1 "Darts" title in the
                ' page's heading levels.
                InsertHelpH2("Darts Characteristics", sBodyText)
                ' The first list has eight bullets, coloured GetArrowColor, GetArrowColor, green,
                ' gold, gray, GetArrowColor, GetArrowColor, green.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Darts must be placed somewhere in order to shape the flat fabric to the three dimensional body.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If you have body bulges, you NEED darts.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Typical body bulges are the bustline, hipline, shoulder blades, abdomen, buttocks, and elbows.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Darts are both functional and decorative.  The placement and number of darts can be used to create many different styles.", sBodyText)
                AppendBulletItemHTMLArrow("gray", "Darts can come to a single point such as side bust or back shoulder darts.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Darts can also be double ended such as waistline darts for sheath styles.", sBodyText)
                ' A line continuation splits this bullet just before the final word,
                ' "conforming."; the space before the split sits in the first piece.
                AppendBulletItemHTMLArrow(GetArrowColor(), "The completed dart should always point toward the fullest part of the body contour to which it is " & _
                                          "conforming.", sBodyText)
                AppendBulletItemHTMLArrow("green", "The dart should also point to the largest part of the body bulge but stop short of it to provide room for the bulge.", sBodyText)
                ' Closes the characteristics list before the next H2 heading is added.
                EndBulletListRowHTML(sBodyText)

                ' The second section repeats the pressing rules that the last bullet of the third
                ' section states again.
                InsertHelpH2("Sewing and Pressing Darts", sBodyText)
                ' Six bullets, coloured GetArrowColor, GetArrowColor, green, gold, gray,
                ' GetArrowColor.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The stitching lines of a dart may be straight or curved.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Always stitch darts from the wide end to the point.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Vertical darts are pressed toward the center front or center back of the garment.", sBodyText)
                AppendBulletItemHTMLArrow("gray", "Horizontal darts are pressed downward.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Darts with a wide uptake, such as waist darts on a bodice, may be cut and pressed open.", sBodyText)
                ' Closes the second list so the third section's heading sits outside it.
                EndBulletListRowHTML(sBodyText)

                InsertHelpH2("Sewing Instructions", sBodyText)
                ' The third list holds the step-by-step instructions, with up to eight bullets
                ' when the lining bullet is added.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "With RIGHT sides together, fold and pin the dart along the center marking line matching the two " & _
                                          "outer dart legs.", sBodyText)
                ' This bullet says not to back stitch at the point, while the earlier bullet under
                ' "Sewing and Pressing Darts" offers back stitching at the point as one choice.
                ' Both texts are fixed literals.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stitch along the dart leg from the wide end to the point back stitching at the wide end only.  " & _
                                          "Do not back stitch at the point.  It will not press properly.", sBodyText)
                AppendBulletItemHTMLArrow("green", "For double-ended or contour darts, stitch from the center of the dart out to each point separately " & _
                                          "overlapping the stitching at the center.  Clip the dart at the waistline close to the stitching line but not through it.", sBodyText)
                ' The pair "5" and "13" appears only in this entry. The value SetUnitTextPositions
                ' returns is spliced before the closing full stop.
                AppendBulletItemHTMLArrow("gold", "Cut the thread at the point leaving about " & SetUnitTextPositions("5", "13") & ".", sBodyText)
                AppendBulletItemHTMLArrow("gray", "Tie the thread ends at the point by hand making a knot at the point.  Use a straight pin to guide the " & _
                                          "knot to the point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press along the dart stitching line with the dart still folded in half to set the thread.  Press " & _
                                          "only to the dart point.", sBodyText)
                ' The pressing directions here repeat the "gold" and "gray" bullets of the second
                ' list word for word.
                AppendBulletItemHTMLArrow(GetArrowColor(), "With the RIGHT side of the fabric against the tailor's " & _
                                          "ham, press the dart in the appropriate direction.  Vertical darts are pressed toward the center front or center back of the garment.  " & _
                                          "Horizontal darts are pressed downward.", sBodyText)
                ' The lining bullet is added before EndBulletListRowHTML so it stays inside the
                ' same list.
                If udtStyle.Lining = 2 Then
                    ' Added only when udtStyle.Lining is exactly 2; any other value leaves the
                    ' list with seven bullets.
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Repeat the above steps to complete all lining front and back darts.", sBodyText)
                End If
                ' Closes the instructions list whether or not the lining bullet was added, so the
                ' markup stays balanced on both paths.
                EndBulletListRowHTML(sBodyText)
                ' This branch sets the image after its lists, unlike the others. That is enough,
                ' because the image is only placed once the Select Case has finished.
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Darts.png"

            ' A heading and a paragraph with its own picture. The paragraph points readers to the
            ' gathers, pleats and princess seams entries.
            Case "dart equivalents"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\dartequivalents.png"

                ' The heading is followed by two InsertGlossaryLineHTML calls; the first passes
                ' String.Empty and the second the definition.
                InsertHelpH1("Dart Equivalents", sBodyText)
                InsertGlossaryLineHTML(String.Empty, sBodyText)
                InsertGlossaryLineHTML("Darts can be converted from triangular shaped folds of fabric to other design devices known as dart equivalents.  " & _
                                       "Dart equivalents include flare, gathers, pleats, princess seams, and tuck darts.  See also - gathers, pleats, " & _
                                       "and princess seams.", sBodyText)

            ' Shares DartTuck.png with the "tucks" entry, so both pages show the same
            ' illustration.
            Case "dart tucks"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\DartTuck.png"

                ' The heading reads "Dart Tucks"; the "tucks" entry uses the reversed heading
                ' "Tuck Darts".
                InsertHelpH1("Dart Tucks", sBodyText)
                InsertGlossaryLineHTML("Darts tucks are partially stitched darts.  The dart is sewn from the wide end along the dart legs stopping short " & _
                                       "of the dart point, as desired.  The fabric is released at the point the stitching ends.", sBodyText)

            ' One paragraph with its own picture, DirectionalStitching.png.
            Case "directional stitching"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\DirectionalStitching.png"

                InsertHelpH1("Directional Stitching", sBodyText)
                InsertGlossaryLineHTML("Directional stitching is sewing seams with the grain in woven fabrics. In knits, directional stitching is sewing all " & _
                                       "seams in the same direction.  The purpose of directional stitching is to stabilize loosely woven fabrics or curved areas of the garment to keep " & _
                                       "them from stretching out of shape.", sBodyText)

            ' A paragraph and three sub-sections, each with a bullet list. Sub-headings use
            ' InsertHelpH1, so they render at the same level as the "Ease" title, unlike the H2
            ' sections under "darts".
            Case "ease"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ease.png"

                InsertHelpH1("Ease", sBodyText)
                ' The text refers to a red outline in the diagram, so it relies on ease.png; if
                ' the picture is missing or changed, the sentence no longer matches what is shown.
                InsertGlossaryLineHTML("Ease is the difference between the body measurements and the finished garment measurements.  The red outline " & _
                                       "in the diagram is an outline of the exact body measurements superimposed on the patterns.  The difference between the two is ease.  " & _
                                       "Ease is what allows us to move and function in our clothing and is HIGHLY subjective.", sBodyText)

                ' A second H1 on the same page; this branch has four H1 headings in total.
                InsertHelpH1("Ease Characteristics", sBodyText)
                ' Six bullets, coloured GetArrowColor, GetArrowColor, green, gold, gray,
                ' GetArrowColor.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "It is first and foremost, a personal preference selection.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The choice of ease should be determined by the function of the garment, the type of fabric, " & _
                                          "and the desired style characteristics.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Garments such as coats and jackets that are worn over other garments require more ease.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Garments made out of stretch fabrics require significantly less or no ease.", sBodyText)
                ' This bullet describes the chest, waist and hip ease settings; the glossary text
                ' only states it and reads no setting values.
                AppendBulletItemHTMLArrow("gray", "The chest, waist, and hip ease settings add the amount specified to chest, waist, and hip circumference body measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "There are two types of ease - fit ease and design ease.", sBodyText)
                ' Closes the characteristics list before the "Fit Ease" heading.
                EndBulletListRowHTML(sBodyText)

                InsertHelpH1("Fit Ease", sBodyText)
                ' Two bullets, both coloured by GetArrowColor.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fit ease is the minimal amount of ease necessary to getting the garment on the body and " & _
                                          "allowing it to move.", sBodyText)
                ' The pair "3" and "8" appears three times in this entry (fit ease and twice in
                ' design ease), so all three sentences show the same threshold figure.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fit ease is between 0 and " & SetUnitTextPositions("3", "8") & " in the bust, waist, and hip " & _
                                          "areas of the garment and provides the wiggle room in the garment.", sBodyText)
                ' Closes the fit ease list so the next heading is not nested inside it.
                EndBulletListRowHTML(sBodyText)

                InsertHelpH1("Design Ease", sBodyText)
                ' Three bullets, coloured GetArrowColor, GetArrowColor, green.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Design ease is the amount of fabric added to create a particular style or design.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Design ease is usually more than " & SetUnitTextPositions("3", "8") & " of ease in the bust " & _
                                          "and hip areas of the garment.", sBodyText)
                ' The threshold sentence here uses the same "3" and "8" pair as the fit ease
                ' bullet, so the fit ease limit and the design ease start are the same figure.
                AppendBulletItemHTMLArrow("green", "Once there is " & SetUnitTextPositions("3", "8") & " or more of bust ease added, the shoulder line " & _
                                          "will get longer thus making the sleeve drop off the shoulder.", sBodyText)
                ' Closes the last list; all three lists in this branch are balanced before the
                ' Select ends.
                EndBulletListRowHTML(sBodyText)

            ' The key is "ease stitching" but the picture is Easing.png.
            Case "ease stitching"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Easing.png"

                InsertHelpH1("Ease Stitching", sBodyText)
                ' The paragraph is five concatenated literals; the spacing between sentences sits
                ' inside the literals.
                InsertGlossaryLineHTML("Ease stitching is a method for sewing a slightly longer seam line to a shorter seam line without gathers or puckers.  To ease stitch, " & _
                                       "loosen the sewing maching tension slightly so that the bobbin thread pulls easily or check you sewing machine manual for directions " & _
                                       "for creating a basting stitch.  One or two rows of ease stitching can be used as neeeded.  With the right side of the fabric facing " & _
                                       "up, stitch longer basting stitches between the ease stitch markings.  Easing can also be accomplished by stretching the shorter section " & _
                                       "slightly while sewing it the longer section.  Smooth set-in sleeve caps typically require ease stitching.", sBodyText)

            ' One paragraph with a SetUnitTextPositions measurement and its own picture.
            Case "edge stitching"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\edgestitching.png"

                InsertHelpH1("Edge Stitching", sBodyText)
                ' Uses the "1/8" and "0.25" pair, the same one used for the buttonhole extension
                ' and gathering rows.
                InsertGlossaryLineHTML("Edge stitching is a line of stitching a scant " & SetUnitTextPositions("1/8", "0.25") & _
                                       " from the folded or sewn edge.", sBodyText)

            ' The key is singular, "facing", while the heading is plural, "Facings".
            Case "facing"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\facings.png"

                InsertHelpH1("Facings", sBodyText)
                InsertGlossaryLineHTML("Facings are pieces of fabric used to finish the raw edges of a garment and turned to the inside of the garment. Facings are typically found on neckines, armholes, waistlines and front and back openings.", sBodyText)

            ' One paragraph with its own picture, foldline.png.
            Case "foldline"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\foldline.png"

                InsertHelpH1("Foldline", sBodyText)
                InsertGlossaryLineHTML("The foldline indicates that this pattern piece must be cut out on the fold of the fabric.  Patterns cut on the fold are cut without a center " & _
                                       "front or center back seam.", sBodyText)

            ' The key is singular, "fusible", while the heading is plural, "Fusibles".
            Case "fusible"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Fusible.png"

                InsertHelpH1("Fusibles", sBodyText)
                ' The sentence about trimming seam allowances before fusing is close to the one in
                ' the "interfacing" paragraph; editing one does not update the other.
                InsertGlossaryLineHTML("Fusibles are textiles that have a heat activated glue on one side or are a glue-like web that allow them to be ironed permanently to other " & _
                                       "fabrics.  Interfacings can be both fusible or iron on or sewn on.  When fusible interfacing is used, the seam allowances must be trimmed off " & _
                                       "prior to fusing to remove bulk that cannot be eliminated after fusing.  Follow the instructions provided with the fusible material carefully.", sBodyText)

            ' A paragraph, then a second H1 and a seven-step numbered list, with the picture
            ' gathers.png.
            Case "gathering"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\gathers.png"

                ' The heading covers two terms joined by a slash while the key is just
                ' "gathering".
                InsertHelpH1("Gathering/Gathering Stitches", sBodyText)
                ' The gather ratio example, 2 1/2 to 1, is fixed text and not passed through
                ' SetUnitTextPositions.
                InsertGlossaryLineHTML("Gathering is the method for sewing a much longer seam line into a shorter seam line to create visible fullness.  " & _
                                       "The difference in length between the longer seam and the shorter seam is the gather ratio.  " & _
                                       "The most common gather ratio is 2 1/2 to 1 (the longer seam is 2 1/2 times longer than the shorter seam.  The higher the ratio, the greater the " & _
                                       "fullness.  The amount of fullness will be dependent upon the type and weight of the fabric.  Lighter weight, thinner fabrics can be gathered more " & _
                                       "closely than heavier, thicker fabrics.", sBodyText)

                InsertHelpH1("Gathering Steps", sBodyText)
                ' Gathering is the only numbered list opened with False; every other numbered list
                ' here passes True.
                CreateNumberedListRowHTML(False, sColSpan, sBodyText)
                ' Each AppendNumberedListItemHTML call adds one step in call order, so moving a
                ' call reorders the steps on the page.
                AppendNumberedListItemHTML("Loosen the bobbin tension slightly and set the sewing machine for basting stitches.", sBodyText)
                AppendNumberedListItemHTML("With the RIGHT side of the fabric face up, baste two rows of stitches along the longer seam line.", sBodyText)
                ' The only numbered step in this list that includes a SetUnitTextPositions
                ' measurement.
                AppendNumberedListItemHTML("Stitch the first row just inside the seam line and the second row about " & SetUnitTextPositions("1/8", "0.25") & _
                                           " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("Leave long tails of thread on both ends.", sBodyText)
                AppendNumberedListItemHTML("Anchor the threads on one end by wrapping them around a straight pin in a figure eight.", sBodyText)
                AppendNumberedListItemHTML("Pull the bobbin threads evenly to create small tucks and gather the fabric.", sBodyText)
                AppendNumberedListItemHTML("Distribute the fullness evenly across the shorter seam, pin, and stitch.", sBodyText)
                ' Closes the numbered list opened with False; every numbered Create in this file
                ' has a matching End in the same branch.
                EndNumberedListRowHTML(sBodyText)

            ' The key is singular, "godet", and the heading plural, "Godets".
            Case "godet"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\godet.png"

                InsertHelpH1("Godets", sBodyText)
                ' One paragraph in four concatenated literals with its own picture.
                InsertGlossaryLineHTML("A godet is a shaped piece of fabric used as an insert to provide freedom of movement or to enlarge an opening.  " & _
                                       "Godets are most often triangular shaped but can also be pleated, circular or other shapes, as desired.  Godets can be inserted " & _
                                       "into seam lines, darts, and slashes.  Godets can be added around a hemline to provide extra fullness or movement at the hem without " & _
                                       "sacrificing the slimness of the garment at the hips.", sBodyText)

            ' The text calls gored seams princess seams too, while "princess seams" is its own
            ' entry with its own picture.
            Case "gored seam"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\goredseams.png"

                InsertHelpH1("Gored Seams", sBodyText)
                InsertGlossaryLineHTML("Gored seams are vertical panels in a garment also sometimes called princess seams.", sBodyText)

            ' One paragraph with its own picture, gradingseams.png.
            Case "grading seams"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\gradingseams.png"

                InsertHelpH1("Grading Seams", sBodyText)
                InsertGlossaryLineHTML("Grading seams is a method of trimming seam allowances to graduated widths to reduce bulk.  " & _
                                       "In general, the seam allowance closest to the body should be the narrowest.", sBodyText)

            ' The "grain" entry is about yarn direction; "grainline" is the pattern marking that
            ' follows it.
            Case "grain"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\grain.png"

                InsertHelpH1("Grain", sBodyText)
                InsertGlossaryLineHTML("The grain indicates the direction of the yarns used to create the fabric.  Woven fabrics are made by interlacing " & _
                                       "warp (lengthwise) and filling (crosswise) yarns at right angles to each other.  The lengthwise yarns in the fabric are always parallel to the " & _
                                       "selvage edge. The lengthwise yarns in a woven fabric are stronger than the crosswise yarns in the woven fabric. The lengthwise yarns, therefore " & _
                                       "have the least amount of stretch or give in a woven fabric. The crosswise yarns have more stretch or give than the lengthwise yarns.", sBodyText)

            ' Shares grainline.png with "bias grainline".
            Case "grainline"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\grainline.png"

                InsertHelpH1("Grainline", sBodyText)
                InsertGlossaryLineHTML("The grainline is drawn as a straight line with arrows on each end and is placed parallel to the selvage " & _
                                       "edge on a woven fabric and parallel to the folded edge on a knit fabric.  One end of the grainline is pinned first and the distance to the " & _
                                       "selvage is measured.  The pattern is adjusted such that the other end of the line is the same distance from " & _
                                       "the selvage. The center front or center back lines marked on a pattern can also be used as a grainline if there is no other such marking.", sBodyText)

            ' The general "hem" entry uses GLOSSARY\hems.png, while the three "hem - ..." entries
            ' take their pictures from the Hemlines folder.
            Case "hem"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\hems.png"

                InsertHelpH1("Hem", sBodyText)
                InsertGlossaryLineHTML("The hem is the part of the fabric that is turned up and secured to provide a finished edge.  " & _
                                       "The hem allowance (amount of fabric to be turned up) varies with the type and shape of the garment and the location on the garment.", sBodyText)

            ' Heading plus a three-bullet list with no paragraph, and a picture from the Hemlines
            ' folder.
            Case "hem - clean finish"
                sImageName = udtImagePath.GuideSheets & "Hemlines\HemCleanFinish.png"

                InsertHelpH1("Clean Finish Hem", sBodyText)
                ' Three bullets, coloured GetArrowColor, GetArrowColor, green.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw " & _
                                          "edges can also be done to eliminate bulk.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fold up 1/2 the hem allowance and press.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Fold up again, press and stitch close to the folded edge.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' The hem entry with the most paths: two lists, an optional facing tack bullet, and an
            ' optional third list for lining steps, all under one heading.
            Case "hem - folded"
                sImageName = udtImagePath.GuideSheets & "Hemlines\HemFolded.png"

                InsertHelpH1("Folded Hem", sBodyText)
                ' The first list covers marking the hem. Six bullets, coloured GetArrowColor,
                ' GetArrowColor, green, gold, gray, GetArrowColor.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Try on the garment after the hem is marked to be certain the location of the hem is " & _
                                          "flattering.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Consider the type of fabric and the shape of the hem before deciding on the width " & _
                                          "of the hemline.", sBodyText)
                AppendBulletItemHTMLArrow("green", "The hemline of garments worn on the upper torso may be marked with the garment laying flat on " & _
                                          "a table.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "For lower torso garments, mark the hem on the body.  Nuances of abdomen and derriere shapes may " & _
                                          "cause the hem to be marked in a much different manner than they would be marked on a flat surface.", sBodyText)
                AppendBulletItemHTMLArrow("gray", "Be certain to wear the undergarments and shoes you will wear with the garment during the marking " & _
                                          "process.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "For flared, bias cut, and circular skirts, allow the garment to hang for 24 hours before " & _
                                          "marking and hemming.", sBodyText)
                ' Closes the marking list before the sewing steps list opens.
                EndBulletListRowHTML(sBodyText)

                ' The second list covers turning and stitching the hem. It stays open until after
                ' the facing and lining checks below.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Trim the seam allowances prior to turning up the hem, if the fabric is bulky.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fold the hem allowance up along the marked line, pin, and press or baste close to the " & _
                                          "folded edge.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Mark the allowance an even width from the folded edge to the raw edge and trim excess fabric.", sBodyText)
                ' One of two SetUnitTextPositions calls in this branch; the other is in the lining
                ' bullet.
                AppendBulletItemHTMLArrow("gold", "If the hemline is slightly curved, machine baste " & SetUnitTextPositions("1/4", "0.6") & " from the" & _
                                          " raw edge.  Pull up the machine basting until the hem edge lies flat against the garment and press.", sBodyText)
                AppendBulletItemHTMLArrow("gray", "If the hemline is very full, curved, or rounded, machine-stitch two lines of stitching with a long stitch " & _
                                          "length along the longer side of the hem edge. Baste hem allowance in position inwards und then carefully pull the lower thread of the stitched " & _
                                          "lines until the hem allowance lies flat. Evenly spread out the gathering and press in position.", sBodyText)
                ' This call passes String.Empty as the bullet text, between the gray bullet and
                ' the raw edge bullet.
                AppendBulletItemHTMLArrow(GetArrowColor(), String.Empty, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Finish the raw edge as desired according to fabric requirements.  Machine serging and seam binding " & _
                                          "are good choices for edge finishes.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Stitch the hem in place permanently using desired technique.", sBodyText)
                ' Or evaluates both tests, and either one alone adds the facing tack step.
                If udtStyle.FNeckline = 100 Or udtStyleText.HemShape = "Rounded" Then
                    ' The text speaks of tacking the hem to front facings. The page shows it only
                    ' when either test in the If above is true, so the style decides it, not the
                    ' term.
                    AppendBulletItemHTMLArrow("gold", "Tack the back hem to the front facings at the sideseams.", sBodyText)
                End If
                ' With a lining value of 2, the open list is closed and a second list opened for
                ' the lining steps. Either way exactly one list is open at this point, so the
                ' EndBulletListRowHTML below closes it and the markup stays balanced on both
                ' paths.
                If udtStyle.Lining = 2 Then
                    ' Closes the sewing steps list so the lining steps start a fresh list instead
                    ' of continuing the last one.
                    EndBulletListRowHTML(sBodyText)
                    CreateBulletListRowHTML(sColSpan, sBodyText)
                    ' Uses the "1/2" and "1.25" pair, the same as the catch stitch spacing and the
                    ' bust buttonhole point.
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Repeat the above steps for the lining but hem the lining " & SetUnitTextPositions("1/2", "1.25") & _
                                              " shorter than the garment.", sBodyText)
                    ' The last lining bullet. The list stays open until the shared End call below.
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Tack the lining in place at any seams.", sBodyText)
                End If
                ' A single End serves both paths: it closes the sewing list when there is no
                ' lining, or the lining list when there is.
                EndBulletListRowHTML(sBodyText)

            ' The bullets are identical to "hem - clean finish"; only the picture differs.
            Case "hem - shirt tail"
                ' Only the picture, HemShirtTail.png, tells this page apart from "hem - clean
                ' finish".
                sImageName = udtImagePath.GuideSheets & "Hemlines\HemShirtTail.png"

                ' The heading is "Shirt Tail Hem" while the key uses the grouped form "hem - shirt
                ' tail".
                InsertHelpH1("Shirt Tail Hem", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If the fabric is bulky, trim the seam allowances prior to turning up the hem.  Serging the raw " & _
                                          "edges can also be done to eliminate bulk.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fold up 1/2 the hem allowance and press.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Fold up again, press and stitch close to the folded edge.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' One sentence with its own picture, inseams.png.
            Case "inseam"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\inseams.png"

                InsertHelpH1("Inseam", sBodyText)
                InsertGlossaryLineHTML("The inseam is the inside leg of the pants that runs from the crotch point to the hemline.", sBodyText)

            ' A paragraph followed by an eight-bullet list with no sub-heading between them.
            Case "interfacing"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\interfacing.png"

                InsertHelpH1("Interfacing", sBodyText)
                InsertGlossaryLineHTML("Interfacing is an extra layer of fabric that provides shape and support in detail areas of the garment. Interfacing is frequently used in collars, " & _
                                       "cuffs, lapels, necklines, pockets, waistbands, button plackets, and opening edges.  Interfacing is available for wovens and knits in both fusible and " & _
                                       "sewn on forms.  If fusible interfacing is used, the seam allowances must be trimmed off prior to fusing to eliminate bulk that can not be " & _
                                       "removed after fusing.", sBodyText)

                ' Eight bullets, coloured GetArrowColor, GetArrowColor, green, gold, gray,
                ' GetArrowColor, GetArrowColor, green.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The two basic types of interfacings are sew-in and fusible.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Both are available in woven, knitted, and nonwoven versions, and in a variety of weights " & _
                                          "ranging from sheer to heavy.", sBodyText)
                AppendBulletItemHTMLArrow("green", "In general, interfacing should be slightly lighter in weight than the fashion fabric.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Choosing between a fusible and a sew-in interfacing is really a matter of personal preference.", sBodyText)
                AppendBulletItemHTMLArrow("gray", "In general, fusibles provide slightly crisper results. Because fusibles set the yarns, they are an " & _
                                          "excellent choice for fabrics that fray.", sBodyText)
                ' The join "vinyl,lace" has no space; the text is written as is.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Some fabrics such as metallics, embellished fabrics, rayon and acetate velvets, brocades, " & _
                                          "fake furs, leather, vinyl,lace and mesh do not work well with fusibles.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Always test the fusible interfacing on a scrap of the fashion fabric before you begin to be " & _
                                          "sure that you like the results.", sBodyText)
                AppendBulletItemHTMLArrow("green", "When using fusibles, always trim the seam allowances prior to fusing to reduce bulk.", sBodyText)
                ' Closes the only list in this branch before the picture is placed.
                EndBulletListRowHTML(sBodyText)

            ' A single sentence with its own picture, Interlining.png.
            Case "interlining"
                sImageName = String.Empty
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Interlining.png"

                ' The heading matches the key apart from capitalisation.
                InsertHelpH1("Interlining", sBodyText)
                InsertGlossaryLineHTML("Interlining is an extra layer added to jackets and coats for warmth.", sBodyText)

            ' The kick pleat key stands alone rather than in the "pleats - ..." group, although
            ' the "pleats" entry lists it among the pleat types.
            Case "kick pleat"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\kickpleat.png"

                InsertHelpH1("Kick Pleat", sBodyText)
                InsertGlossaryLineHTML("Kick pleats are also known as walking pleats.  They provide for movement and walking in straight, tapered, or pencil " & _
                                       "skirts.  An extension of fabric is added to the lower center back or center front seam to create the pleat.", sBodyText)

            ' One paragraph with its own picture, lining.png.
            Case "lining"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\lining.png"

                InsertHelpH1("Lining", sBodyText)
                InsertGlossaryLineHTML("Linings are used to finish the inside of a garment, hide inner seam construction, extend the life of the garment, " & _
                                       "ease donning and doffing of the garment, and can provide decorative effect. Linings provide minimal warmth and are most often cut from slippery " & _
                                       "fabrics. Linings should be also washable if the garment is washable.", sBodyText)

            ' Shares markdart.png with the "tailor tacks" entry.
            Case "marking methods"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\markdart.png"

                InsertHelpH1("Marking Methods", sBodyText)
                InsertGlossaryLineHTML("Typical methods for transferring pattern marking symbols including dressmaker's chalk, tracing paper and tracing " & _
                                       "wheel, tailor's tacks, and disappearing markers.  Choose the method that is most suitable to the fabric and that will not show or can be " & _
                                       "removed once the garment is completed.", sBodyText)

            ' A paragraph and two notes with no list. The notes repeat the pair under "armscye
            ' markings".
            Case "marking symbols"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\markingsymbols.png"

                ' The heading capitalises both words; the key stays lower case.
                InsertHelpH1("Marking Symbols", sBodyText)
                InsertGlossaryLineHTML("Marking symbols are placed on the patterns to indicate how and where the garment parts are joined or placed.  In " & _
                                       "general, like symbols are matched to like symbols when joining patterns.  Typical marking symbols are rectangles, circles, diamonds, triangles, " & _
                                       "and slit notches.  Center front and center back are designated with text.  Patterns to be placed on the fold are marked Place On Fold.  Grainline are " & _
                                       "designated by a straight line with an arrow on each end.", sBodyText)
                ' Same two notes as under "armscye markings"; edit both places together.
                InsertGSNoteHTML("The armscye markings indicate the front and back patterns.  They are not matched together.  They are matched with " & _
                                 "markings on the sleeve cap.", sBodyText)
                InsertGSNoteHTML("Ease stitching for the sleeve cap is sewn between the two small dots on the front and back sleeve cap.", sBodyText)

            ' A definition, then a second H1, "Mitering Steps", and a seven-step numbered list.
            Case "miter"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\mitering.png"

                InsertHelpH1("Miter", sBodyText)
                InsertGlossaryLineHTML("Mitering is a technique used to produce sharp, square corners that occur at garment edges such as hemlines.", sBodyText)

                InsertHelpH1("Mitering Steps", sBodyText)
                ' Numbered lists other than gathering are opened with True, this one included.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, fold and press the vertical and horizontal seam lines that create the corner to be " & _
                                           "mitered.", sBodyText)
                AppendNumberedListItemHTML("Open out the two edges.", sBodyText)
                ' This step refers to "step 1", so it depends on the fold-and-press step staying
                ' first; reordering the calls above would break the reference.
                AppendNumberedListItemHTML("With RIGHT sides together, fold the corner up diagonally aligning the creases created in step 1 and press.", sBodyText)
                AppendNumberedListItemHTML("Open out the corner and, with RIGHT sides together, fold the garment diagonally aligning the raw edges.", sBodyText)
                AppendNumberedListItemHTML("Stitch on the crease line across the corner.", sBodyText)
                ' The only step here with a measurement, from SetUnitTextPositions("1/4", "0.6").
                AppendNumberedListItemHTML("Trim off the point leaving " & SetUnitTextPositions("1/4", "0.6") & _
                                           " seam allowance and press the seam allowances open.", sBodyText)
                AppendNumberedListItemHTML("Turn the corner right side out and press.", sBodyText)
                ' Closes the numbered list before the picture row is added.
                EndNumberedListRowHTML(sBodyText)

            ' One paragraph with its own picture, nap.png.
            Case "nap"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\nap.png"

                InsertHelpH1("Nap", sBodyText)
                InsertGlossaryLineHTML("Nap or, with nap, indicates a directional fabric.  This is a fabric that looks different in direction than the other. " & _
                                       "Corduroy and velvet are good examples of napped fabrics. Nap can also indicate a fabric that is shiny in one " & _
                                       "direction and not shiny in the other.  Napped fabrics require that all the patterns must be laid in the same direction for cutting and often " & _
                                       "require additional yardage to accomodate the one way layout.", sBodyText)

            ' A cross-reference entry: the paragraph sends readers to the "universal needles" and
            ' "ball point needles" entries, which carry the pictures.
            Case "needles"
                ' No illustration for this term; the empty name makes GetGlossaryItem skip
                ' PlaceGlossaryImageBelow.
                sImageName = String.Empty
                InsertHelpH1("Needles", sBodyText)
                InsertGlossaryLineHTML("See universal and ball point needles.", sBodyText)

            ' The heading is hyphenated, "Non-woven Fabrics", while the key "non woven fabrics"
            ' uses a space.
            Case "non woven fabrics"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\NonWoven.png"

                InsertHelpH1("Non-woven Fabrics", sBodyText)
                InsertGlossaryLineHTML("Non woven fabrics are not created by interlacing or intertwining yarns. " & _
                                       "The most common non-woven fabrics are used for interfacings and insulation materials.  Non-wovens also include textile materials such as leather " & _
                                       "and suede. Non-woven fabrics have no fabric grain. Pattern pieces can be placed at any angle for maximum layout efficiency.", sBodyText)

            ' The convex-curve partner of "clipping seams"; its paragraph follows the same wording
            ' pattern.
            Case "notching seams"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\notching.png"

                InsertHelpH1("Notching Seams", sBodyText)
                InsertGlossaryLineHTML("Notching is the technique of cutting out small wedges from the seam allowances of convex or outwardly curved seams. " & _
                                       "Notching removes bulk from the seam allowance so that the curved seam can lie flat when pressed.  Use as few notches a possible to maintain the " & _
                                       "strength of the seam.", sBodyText)

            ' Same text and picture as the "serging" entry; keep the two in step.
            Case "overlock stitch"
                ' Same picture as "serging"; the heading below differs while the paragraph is
                ' identical.
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\overlockstitch.png"

                InsertHelpH1("Overlock Stitch", sBodyText)
                InsertGlossaryLineHTML("Serging is a seam finish created on an overlock or serger sewing machine.  Serging is used to prevent raveling or as decorative " & _
                                       "stitching on the right side of the garment.  Serging is also called overlocking. It is a special pattern of zig zag stitches and can be combined " & _
                                       "with a straight stitch to both create and finish the seam at the same time.", sBodyText)

            ' One paragraph with its own picture, plackets.png.
            Case "placket"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\plackets.png"

                InsertHelpH1("Placket", sBodyText)
                InsertGlossaryLineHTML("A placket is a separate piece of fabric sewn to garment openings to finish raw edges.  Plackets are most often " & _
                                       "found button front openings, sleeve cuffs, and necklines.", sBodyText)

            ' The key is "pivot", the picture Pivoting.png.
            Case "pivot"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Pivoting.png"

                InsertHelpH1("Pivot", sBodyText)
                InsertGlossaryLineHTML("Pivoting is used to create square corners.  The needle is left in the fabric, the presser foot is raised, and the fabric turned at a " & _
                                       "90 degree angle to stitch perpendicular to the first line of stitching.", sBodyText)

            ' An overview entry. Its text lists box, inverted, kick, knife and trouser pleats;
            ' four are keyed "pleats - ..." but kick is under "kick pleat".
            Case "pleats"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\pleats.png"

                InsertHelpH1("Pleats", sBodyText)
                InsertGlossaryLineHTML("Pleats are one type of dart equivalent.  They can provide a decorative element as well as alternative fitting " & _
                                       "options.  All types of pleats involve the folding of fabric.  The direction of the folds determines the type of pleat and the resulting " & _
                                       "look of the pleat.  See also box, inverted, kick, knife, and trouser pleats.", sBodyText)

            ' A paragraph, a second H1 "Sewing Instructions", and a four-bullet list.
            Case "pleats - box"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\boxpleats.png"

                InsertHelpH1("Box Pleats", sBodyText)
                InsertGlossaryLineHTML("Box pleats are created when two equal folds of fabric are folded to the front of the fabric or outside " & _
                                       "of the garment.", sBodyText)

                InsertHelpH1("Sewing Instructions", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Box pleats are folded with WRONG sides together; the inverted and knife entries
                ' say RIGHT sides, and otherwise their first bullets match.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fold the pleat, WRONG sides together, along the center line matching the two outside " & _
                                          "pleat lines together.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Baste along the outside pleat lines.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Spread open the pleat and align the center pleat line with the basting and press.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Remove the basting after completing the garment.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Same layout as "pleats - box": paragraph, second H1 and four bullets.
            Case "pleats - inverted"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\invertedpleats.png"

                InsertHelpH1("Inverted Pleats", sBodyText)
                InsertGlossaryLineHTML("Inverted pleates are created when two equal folds of fabric are folded to the back side of the fabric or inside of the garment.", sBodyText)

                InsertHelpH1("Sewing Instructions", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fold the pleat, RIGHT sides together, along the center line matching the two outside pleat " & _
                                          "lines together.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Baste along the outside pleat lines.", sBodyText)
                AppendBulletItemHTMLArrow("green", "Spread open the pleat and align the center pleat line with the basting and press.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Remove the basting after completing the garment.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' The third bullet is the one that sets knife pleats apart; the other three match the
            ' inverted pleat list.
            Case "pleats - knife"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\knifepleats.png"

                InsertHelpH1("Knife Pleats", sBodyText)
                InsertGlossaryLineHTML("Knife pleats are created when equal divisions of fabric are folded continuously to the side.", sBodyText)

                InsertHelpH1("Sewing Instructions", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fold the pleat, RIGHT sides together, along the center line matching the two outside pleat lines together.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Baste along the outside pleat lines.", sBodyText)
                ' This literal begins with a space, so the bullet text starts with a blank before
                ' "Press".
                AppendBulletItemHTMLArrow("green", " Press the pleat to one side.  Edge stitch the pleats, if desired.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Remove the basting after completing the garment.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Only a paragraph, with no instructions list, unlike the box, inverted and knife
            ' entries.
            Case "pleats - trouser"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\trouserpleats.png"

                InsertHelpH1("Trouser Pleats", sBodyText)
                InsertGlossaryLineHTML("Trouser pleats are side folded pleats commonly found at the waistline of men's and women's pants.  They provide a software waistline " & _
                                       "with more room for movement than darts.", sBodyText)

            ' A paragraph with no picture; the empty sImageName set above skips the image row.
            Case "pressing"
                ' No illustration; the empty name skips the image row.
                sImageName = String.Empty
                InsertHelpH1("Pressing", sBodyText)
                InsertGlossaryLineHTML("Pressing is done by moving the iron in a press/pick up/move/press pattern usually with just the tip of the iron. " & _
                                       "Pressing is not moving back and forth on fabric with the iron. " & _
                                       "Pressing is done at the end of each step in constructing a garment.", sBodyText)

            ' One paragraph with its own picture, princessseams.png.
            Case "princess seams"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\princessseams.png"

                InsertHelpH1("Princess Seams", sBodyText)
                InsertGlossaryLineHTML("Princess seams are shaped seams that take the place of darts providing fit over the body contours.  Princess " & _
                                       "seams can be originate from the neckline, shoulder line, armhole, center line, and waistline and run lengthwise.", sBodyText)

            ' One paragraph with its own picture, rawedges.png.
            Case "raw edge"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\rawedges.png"

                InsertHelpH1("Raw Edge", sBodyText)
                InsertGlossaryLineHTML("The raw edge is the edge of a seam or hemline that has not been stitched or finished.  On woven fabrics, " & _
                                       "raw edges can ravel or fray depending upon the type of fabric.", sBodyText)

            ' Shares stitchlengths.png. The paragraph states 10 to 12 stitches per inch, between
            ' the basting and reinforcement figures.
            Case "regular stitches"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\stitchlengths.png"

                InsertHelpH1("Regular Stitches", sBodyText)
                InsertGlossaryLineHTML("Regular stitches are permanent stitches meant to hold seams together.  Regular stitches are typically 10 to 12 " & _
                                       "stitches per inch.  See also - basting and reinforcement stitches", sBodyText)

            ' Shares stitchlengths.png. The paragraph states 14 to 16 stitches per inch.
            Case "reinforcement stitches"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\stitchlengths.png"

                InsertHelpH1("Reinforcement Stitches", sBodyText)
                InsertGlossaryLineHTML("Reinforcement stitches are permanent stitches most often sewn on a single layer of fabric to stabilize corners " & _
                                       "and curved seams.  Reinforcement stitches are typically 14 to 16 stitches per inch.  See also - basting and regular stitches", sBodyText)

            ' Shares RightSideWrongSide.png with "wrong side (WS)". The key includes the bracketed
            ' abbreviation, so callers must send it exactly.
            Case "right side (RS)"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\RightSideWrongSide.png"

                InsertHelpH1("Right Side (RS)", sBodyText)
                InsertGlossaryLineHTML("Right side (RS) designates the outside or fashion side of the fabric.  Some fabrics have no discernable right " & _
                                       "or wrong side.  Pattern markings would be made on one side only and the opposite side would become the right side for construction purposes.", sBodyText)

            ' One sentence with its own picture, seamallowances.png.
            Case "seam allowance"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\seamallowances.png"

                InsertHelpH1("Seam Allowance", sBodyText)
                InsertGlossaryLineHTML("The seam allowance is the fabric width between the pattern cutting lines and the pattern sewing or stitching lines.", sBodyText)

            ' One paragraph in five concatenated literals with its own picture.
            Case "seam finishes"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\seamfinishes.png"

                InsertHelpH1("Seam Finishes", sBodyText)
                InsertGlossaryLineHTML("Seam finishes are techniques applied to the raw edges of seams to prevent the fabric from raveling and improve the " & _
                                       "garment's durability and appearance.  There are a wide variety of seam finishes such as turned and stitched, zig zag, and serged or overlocked.  " & _
                                       "Seam finishes should be chosen according to the type of fabric - whether it ravels easily, the weight of the fabric, the function of the garment, " & _
                                       "and whether the seam finish will be visible.  For seams that will contain zippers, the seam finish is usually applied prior to sewing the seam and must " & _
                                       "allow the seam allowances to be pressed open.", sBodyText)

            ' Shares patternlines.png with "cutting line".
            Case "seam line"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\patternlines.png"

                InsertHelpH1("Seam Line", sBodyText)
                InsertGlossaryLineHTML("Seam lines, also called stitching or sewing lines, are the lines offset from the cutting line to the inside of the pattern " & _
                                       "used to sew along when joining the fabric pieces together.", sBodyText)

            ' A paragraph, a second H1 and a four-step numbered list.
            Case "seams - flat-felled"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\flatfelledseam.png"

                InsertHelpH1("Flat-felled Seam", sBodyText)
                InsertGlossaryLineHTML("A flat-felled seam is a self-enclosed seam.  The seam allowances are encased within the finished seam and so a separate seam " & _
                                       "finish is not necessary.  It is a durable reinforcing seam used to reduce bulk.  It is formed on the right side of the garment and can be decorative " & _
                                       "as well.  It is most often used in jeans construction, sports clothing and children's wear.", sBodyText)

                InsertHelpH1("Sewing Instructions", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With WRONG sides together, stitch the seam and press both seam allowances to one side.", sBodyText)
                ' Uses the "1/8" and "0.25" pair, then "1/4" and "0.6" in the next step.
                AppendNumberedListItemHTML("Trim the bottom seam allowance to " & SetUnitTextPositions("1/8", "0.25") & ".", sBodyText)
                AppendNumberedListItemHTML("Turn under the top seam allowance " & SetUnitTextPositions("1/4", "0.6") & _
                                           " and press it over the bottom seam allowance.", sBodyText)
                AppendNumberedListItemHTML("Stitch close to the folded edge to secure the seam allowance.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' A paragraph, a second H1 and a six-step numbered list.
            Case "seams - french"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\frenchseam.png"

                InsertHelpH1("French Seam", sBodyText)
                InsertGlossaryLineHTML("A French seam is a self-enclosed seam.  The seam allowances are encased within the finished seam and so a " & _
                                       "separate seam finish is not necessary.  It is most often used on sheer fabrics where the seams are visible and in couture garments.", sBodyText)

                InsertHelpH1("Sewing Instructions", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' The half-width instruction is fixed text; only the trim figure in the next step
                ' goes through SetUnitTextPositions.
                AppendNumberedListItemHTML("With WRONG sides together, stitch the seam at 1/2 the width of the seam allowance.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances to " & SetUnitTextPositions("1/8", "0.25") & ".", sBodyText)
                AppendNumberedListItemHTML("Press the seams open.", sBodyText)
                AppendNumberedListItemHTML("Fold RIGHT sides together along the stitching line and press.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the original seam line.", sBodyText)
                AppendNumberedListItemHTML("Press the seam to one side.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' A paragraph, a second H1 and a four-step numbered list with one measurement.
            Case "seams - mock flat-felled"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\MockFelledSeam.png"

                InsertHelpH1("Mock Flat-felled Seam", sBodyText)
                InsertGlossaryLineHTML("A mock flat-felled seam is designed to give the appearance of a flat-felled seam but is easier to sew.  The seam " & _
                                       "allowances are finished together and topstitched to the garment on the outside.  The mock flat-felled seam finish is " & _
                                       "durable and sporty and is appropriate for straight and slightly curved seams.", sBodyText)

                InsertHelpH1("Sewing Instructions", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, sew the seam along the seam line.", sBodyText)
                AppendNumberedListItemHTML("Finish the raw edge of both seam allowances together by serging or zigzagging.", sBodyText)
                AppendNumberedListItemHTML("Press the seam allowances to one side.", sBodyText)
                ' Uses the "3/8" and "1" pair, the same as the neck buttonhole point.
                AppendNumberedListItemHTML("On the outside of the garment, top stitch " & SetUnitTextPositions("3/8", "1") & " from the seam line.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            ' The key is singular, "selvage", the heading plural, "Selvages".
            Case "selvage"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Selvage.png"

                InsertHelpH1("Selvages", sBodyText)
                InsertGlossaryLineHTML("Selvages are the narrow, tightly woven, finished edges of the fabric along both lengthwise sides of all uncut " & _
                                       "woven fabrics. The width of the selvage will vary from fabric to fabric.  Selvages are sometimes used as a decorative element in a garment.", sBodyText)

            ' Same text and picture as the "overlock stitch" entry; keep the two in step.
            Case "serging"
                ' Same picture and paragraph as "overlock stitch"; only the heading differs.
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\overlockstitch.png"

                InsertHelpH1("Serging", sBodyText)
                InsertGlossaryLineHTML("Serging is a seam finish created on an overlock or serger sewing machine.  Serging is used to prevent raveling or as decorative " & _
                                       "stitching on the right side of the garment.  Serging is also called overlocking. It is a special pattern of zig zag stitches and can be combined " & _
                                       "with a straight stitch to both create and finish the seam at the same time.", sBodyText)

            ' The picture comes from the Sleeves folder, not GLOSSARY.
            Case "sleeve markings"
                sImageName = udtImagePath.GuideSheets & "Sleeves\SleeveMarkings.png"

                InsertHelpH1("Sleeve Markings", sBodyText)
                ' Six bullets, all coloured by GetArrowColor with no literal colours.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' These first two bullets repeat the "armscye markings" bullets word for word.
                AppendBulletItemHTMLArrow(GetArrowColor(), "The FRONT ARMHOLE and FRONT SLEEVE CAP will be marked with a filled rectangle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The BACK ARMHOLE and BACK SLEEVE CAP will be marked with a filled circle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The FRONT SLEEVE CAP is always on the RIGHT side of the sleeve when the printed side is facing up.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The BACK SLEEVE CAP is always on the LEFT side of the sleeve when the printed side is facing up.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The short straight line at the top of the sleeve cap is the shoulder marking and match the shoulder seam " & _
                                          "on the garment.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The small empty circle markings indicate where ease stitching should stop and start.", sBodyText)
                ' Closes the list; this branch adds no notes, unlike "armscye markings".
                EndBulletListRowHTML(sBodyText)

            ' One paragraph with a measurement and its own picture. Its stitch direction, right to
            ' left, is the opposite of catch stitch.
            Case "slip stitch"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\slipstitch.png"

                InsertHelpH1("Slip Stitch", sBodyText)
                InsertGlossaryLineHTML("A slip stitch is an almost invisible stitch created by sliding the needle through the fold of the hem for about " & SetUnitTextPositions("1/4", "0.6") & _
                                       " and then picking up one or two threads in the garment.  Slip stitches are worked from right to left and most of the thread is hidden inside the fold of the hem.", sBodyText)

            ' One paragraph in four literals with its own picture, staystitching.png.
            Case "stay stitching"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\staystitching.png"

                InsertHelpH1("Stay Stitching", sBodyText)
                InsertGlossaryLineHTML("Stay stitching is a row of regular stitches sewn just to the inside of the permanent seam line.  Stay stitching is " & _
                                       "through a single layer of fabric on each garment section and usually applied to facings after the interfacing is attached.  Stay stitching is applied " & _
                                       "on curved edges to stabilize and keep the curve from distorting. The direction of the stay stitching is generally from shoulder to center on " & _
                                       "necklines, from shoulder to sideseam on armholes, and from hem to waistline on skirts. When clipping curves do not cut through the stay stitching.", sBodyText)

            ' One paragraph with its own picture, stitchintheditch.png.
            Case "stitch in the ditch"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\stitchintheditch.png"

                InsertHelpH1("Stitch in the Ditch", sBodyText)
                InsertGlossaryLineHTML("Stitch in the ditch refers to the technique of stitching on the right side in the well created by the seamline to " & _
                                       "secure multiple layers of fabric together.  Quick finish waistbands are a common use of this technique.", sBodyText)

            ' Shares stitchlengths.png with the basting, regular and reinforcement stitch entries.
            Case "stitch length"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\stitchlengths.png"

                InsertHelpH1("Stitch Length", sBodyText)
                InsertGlossaryLineHTML("Stitch length refers to the machine settings that determine the number of stitches per inch.", sBodyText)

            ' One paragraph with its own picture, stitchwidth.png.
            Case "stitch width"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\stitchwidth.png"

                InsertHelpH1("Stitch Width", sBodyText)
                InsertGlossaryLineHTML("Stitch width refers to the machine settings that determine whether the stitches are sewn in a straight line at 0 width or sewn " & _
                                       "back and forth such as in a zig zag or blind hem or decorative stitch pattern.  Satin stitches and bar tacks can be created with a stitch width greater than 0 and " & _
                                       "a stitch length of 0.", sBodyText)

            ' Shares markdart.png with "marking methods".
            Case "tailor tacks"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\markdart.png"

                InsertHelpH1("Tailor Tacks", sBodyText)
                InsertGlossaryLineHTML("Tailor's tacks are a method for transferring pattern makings to the fabric.  They are more time consuming but necessary for " & _
                                       "delicate or sheer fabrics or fabrics that cannot be marked with chalk or air pens.  Use contrasting thread colors to increase visibility of the tailor's tacks.", sBodyText)

            ' The only key here that starts with a capital letter, so a caller sending "top
            ' stitch" falls to Case Else.
            Case "Top stitch"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\topstitching.png"

                InsertHelpH1("Top Stitching", sBodyText)
                InsertGlossaryLineHTML("Top stitching is a decorative stitch sewn on the outside of the garment.  Top stitching is usually " & _
                                       "sewn " & SetUnitTextPositions("1/4", "0.6") & " from the edge or seamline.  Single, double, or multiple rows of top stitching can sewn as " & _
                                       "desired.  Contrasting thread colors can also be used to create decorative effects.", sBodyText)

            ' One sentence with its own picture, trimmingseams.png.
            Case "trimming seams"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\trimmingseams.png"

                InsertHelpH1("Trimming Seams", sBodyText)
                InsertGlossaryLineHTML("Trimming seams is the technique of removing seam allowance width to reduce bulk.", sBodyText)

            ' Shares DartTuck.png with "dart tucks"; the heading below is "Tuck Darts".
            Case "tucks"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\DartTuck.png"

                InsertHelpH1("Tuck Darts", sBodyText)
                InsertGlossaryLineHTML("Tucks are partially stitched pleats.  The pleat is sewn stopping short of the dart point, as desired.  The " & _
                                       "fabric is released at the point the stitching ends.", sBodyText)

            ' A heading and an empty paragraph with no picture.
            Case "underlining"
                ' No illustration; the empty name skips the image row.
                sImageName = String.Empty
                InsertHelpH1("Underlining", sBodyText)
                InsertGlossaryLineHTML(String.Empty, sBodyText)

            ' A paragraph, a second H1 and a three-step numbered list.
            Case "understitching"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\Understitching.png"

                InsertHelpH1("Understitching", sBodyText)
                ' The "scant 1/8 inch" here is fixed text, not a SetUnitTextPositions call, unlike
                ' "edge stitching".
                InsertGlossaryLineHTML("Understitching is a technique used to keep facings or linings from rolling to the right side of a garment. " & _
                                       "After pressing the seam allowances and facing away from the garment, stitch through both a scant 1/8 inch from the seam.", sBodyText)

                InsertHelpH1("Sewing Instructions", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("After stitching the facing or lining to the garment, trim or grade the seam allowances.", sBodyText)
                AppendNumberedListItemHTML("Press all seam allowances toward the facing.", sBodyText)
                AppendNumberedListItemHTML("With the facing side up, stitch close to the seam line through all thicknesses.", sBodyText)
                ' Closes the three-step list before the picture is placed.
                EndNumberedListRowHTML(sBodyText)

            ' The paragraph contrasts these needles with knits, which the "ball point needles"
            ' entry covers.
            Case "universal needles"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\universalneedle.png"

                InsertHelpH1("Universal Needles", sBodyText)
                InsertGlossaryLineHTML("Universal needles are all purpose needles that come in a variety of sizes.  They are most often used on woven and non woven " & _
                                       "fabrics.  They should not be used on knits as they can break the yarns and cause runs in the fabric.", sBodyText)

            ' A heading and an empty paragraph.
            Case "waistband"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\.png"

                InsertHelpH1("Waistband", sBodyText)
                InsertGlossaryLineHTML(String.Empty, sBodyText)

            ' Shares RightSideWrongSide.png with "right side (RS)"; the key keeps its bracketed
            ' abbreviation.
            Case "wrong side (WS)"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\RightSideWrongSide.png"

                InsertHelpH1("Wrong Side (WS)", sBodyText)
                InsertGlossaryLineHTML("Wrong side (WS) designates the back or inside of the fabric.  Some fabrics have no discernable right or wrong side.  " & _
                                       "Pattern markings would be made on one side only and that side would become the wrong side for construction purposes.", sBodyText)

            ' One paragraph with its own picture, zigzagstitch.png.
            Case "zig zag stitch"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\zigzagstitch.png"

                InsertHelpH1("Zig Zag Stitch", sBodyText)
                InsertGlossaryLineHTML("Zig zag stitches are stitches made back at forth at specific intervals designated by the stitch width.  They " & _
                                       "are often used for seam finishes, reinforcement stitches, and bar tacks.  Zig zag stitches can also be used as decorative stitches.", sBodyText)

            ' The first of six "zippers - ..." entries, each one paragraph with its own
            ' Zipper*.png picture.
            Case "zippers - centered"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ZipperCentered.png"

                InsertHelpH1("Centered Zipper", sBodyText)
                InsertGlossaryLineHTML("A centered zipper is a conventional zipper stitched with the zipper coil centered along the seam line and with topstitching " & _
                                       "equal distance on both side of the seam line.  The seam housing the zipper is completed prior the zipper insertion.  The zipper opening is " & _
                                       "basted closed during zipper insertion.  Seam finishes for the zipper seam are applied prior to zipper insertion and must allow the seam " & _
                                       "allowances to be pressed open.", sBodyText)

            ' One paragraph with its own picture, ZipperExposed.png.
            Case "zippers - exposed"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ZipperExposed.png"

                InsertHelpH1("Exposed Zipper", sBodyText)
                InsertGlossaryLineHTML("Exposed zippers are sewn into areas of the garment where there are no seams.  Exposed zippers are often incorporated " & _
                                       "for decorative purposes.  The exposed zipper can be closed at one or both ends such as found in pocket applications.", sBodyText)

            ' One paragraph with its own picture, ZipperFly.png.
            Case "zippers - fly"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ZipperFly.png"

                InsertHelpH1("Fly Zipper", sBodyText)
                InsertGlossaryLineHTML("A fly zipper is the traditional zipper application for men's and women's pants.  It requires a conventional zipper and  " & _
                                       "incorporates a piece of fabric or fly that protects the wearer from contact with the zipper teeth.", sBodyText)

            ' Its paragraph says the seam is finished after insertion, where the centered zipper
            ' says before.
            Case "zippers - invisible"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ZipperInvisible.png"

                InsertHelpH1("Invisible Zipper", sBodyText)
                InsertGlossaryLineHTML("An invisible zipper is a special kind of zipper with spiral teeth.  Zipper construction is such that the zipper cannot be seen from the outside " & _
                                       "of the garment.  The seam housing the zipper is completed after the zipper is inserted.  Seam finishes for the zipper seam are applied prior to zipper " & _
                                       "insertion and must allow the seam allowances to be pressed open.", sBodyText)

            ' One paragraph with its own picture, ZipperLapped.png.
            Case "zippers - lapped"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ZipperLapped.png"

                InsertHelpH1("Lapped Zipper", sBodyText)
                InsertGlossaryLineHTML("A lapped zipper requires a conventional zipper is most often found in the left sideseam of pants, skirts, and dresses.  " & _
                                       "Topstitching of the zipper is only on one side of the seam line and can be done by hand or by machine.", sBodyText)

            ' The last keyed entry before Case Else.
            Case "zippers - separating"
                sImageName = udtImagePath.GuideSheets & "GLOSSARY\ZipperSeparating.png"

                InsertHelpH1("Separating Zipper", sBodyText)
                InsertGlossaryLineHTML("Separating zipper is one that separates into two parts when unzipped. There is a special tab at the bottom of a separating zipper for " & _
                                       "bringing it together and starting the zip. Separating zippers are primarily used in jackets, coats, and sweatshirts.", sBodyText)

            ' Reached for any unknown key, Nothing or empty string. It writes only a prompt line,
            ' with no heading and no picture.
            Case Else
                sImageName = String.Empty
                ' GenerateGlossaryHTML still wraps this line in the head, logo, "Sewing
                ' Dictionary" heading and footer, so an unknown key yields a full page with only
                ' this prompt in the body.
                InsertGlossaryLineHTML("Please select a dictionary term from the list.", sBodyText)
        End Select

        'Place the applicable image below
        If sImageName <> String.Empty Then PlaceGlossaryImageBelow(sImageName)

    End Sub

    ''' <summary>
    ''' Appends one table row: a blank line, the green divider, another blank line, then the image,
    ''' scaled down to fit the page width. It writes to the module-level sBodyText rather than to a
    ''' parameter, so the page being built must live in that field. It must run before
    ''' GenerateGlossaryHTML closes the table, because it adds a row. If the file no longer exists,
    ''' nothing is appended and the page simply has no illustration.
    ''' </summary>
    Friend Sub PlaceGlossaryImageBelow(ByVal sImageName As String)

        'Initialize the divisor
        Dim iWidthDivisor As Double = 1

        'Set the max width
        Dim iTotalWidth As Integer = 700
        ' Max width is 700 pixels on screen and 625 for printing. gbPrintDoc is set by
        ' GenerateGlossaryHTML, so calling this routine on its own uses whatever mode was set
        ' last.
        If gbPrintDoc Then iTotalWidth = 625

        'Make sure the image still exists
        If File.Exists(sImageName) Then

            'Get the size of the image for resizing the html image tag
            Dim oImage As New Bitmap(New MemoryStream(File.ReadAllBytes(sImageName)))

            'If the image is wider than the max width then set the divisor to resize the image
            If (oImage.Width > iTotalWidth) Then
                ' The divisor works out to the image width divided by the max width, so the scaled
                ' width lands on the max. Images at or under the max keep a divisor of 1 and are
                ' never enlarged. Screen example: a 1000 x 500 image gives (300 / 700) + 1 =
                ' 1.4286 and is drawn 700 x 350. Print example: a 1250 x 900 image gives (625 /
                ' 625) + 1 = 2 and is drawn 625 x 450. The / operator returns a Double here, which
                ' is why the divisor is declared as one.
                iWidthDivisor = ((oImage.Width - iTotalWidth) / iTotalWidth) + 1
            End If

            'Place the image with a blank line between the text and the image
            sBodyText = sBodyText & "<tr>" & vbCrLf

            ' Spans three columns, the same as the module-level sColSpan used for list rows; keep
            ' the two in step if the table layout changes.
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            ' The blank line goes inside the same cell as the divider and image, so the spacing
            ' above the divider belongs to the image row, not to the term text.
            sBodyText = sBodyText & "<br />" & vbCrLf

            'Get the green divider to place above the image
            sBodyText = sBodyText & gsGreenDivider & vbCrLf

            'Sets a blank line between the green divider and the image
            sBodyText = sBodyText & "<br />" & vbCrLf

            'Insert the image
            If gbPrintDoc Then
                ' Width and height are divided by the same divisor so the aspect ratio is kept.
                ' CInt rounds to the nearest whole number, with halves going to the even number.
                ' Print mode centres with the textCenter class on the wrapping div. Screen mode
                ' puts the center class on the img itself. Each mode loads its own style sheet, so
                ' a class renamed in one sheet must be renamed here for that mode only.
                sBodyText = sBodyText & "<div class=""textCenter""><img src=""" & sImageName & """" & "alt=""""" & _
                            " width=""" & CInt(oImage.Width / iWidthDivisor) & """" & " height=""" & _
                            CInt(oImage.Height / iWidthDivisor) & """" & " /></div>" & vbCrLf
            Else
                ' Same scaled size as the print branch; only the centring markup differs.
                sBodyText = sBodyText & "<div>" & "<img src=""" & sImageName & """" & "class=""center""" & "alt=""""" & _
                                " width=""" & CInt(oImage.Width / iWidthDivisor) & """" & " height=""" & _
                                CInt(oImage.Height / iWidthDivisor) & """" & " /></div>" & vbCrLf
            End If

            ' Closes the cell opened with colspan 3; the divider, both blank lines and the image
            ' all sit inside this single cell.
            sBodyText = sBodyText & "</td>" & vbCrLf

            ' Closes the image row. The surrounding table is closed afterwards by EndHTMLTableHTML
            ' in GenerateGlossaryHTML.
            sBodyText = sBodyText & "</tr>" & vbCrLf

        End If

    End Sub

#End Region

End Module
