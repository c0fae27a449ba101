Option Explicit On

''' <summary>
''' Help center articles on fitting by body area, printing, fabrics, utilities and the anatomy of garment
''' parts (modArticlesWord.CreateArticle): each appends its heading, text and a list of tips to sBodyText.
''' </summary>
Module modArticlesHelpCenter

    Private ReadOnly sColSpan As String = "3"

    Friend Sub FGAbdomenArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Abdomen", sBodyText)
        InsertHelpRow("A full or prominent abdomen pulls the front of a garment up and out: the hem rises at center front, the side seams swing forward and drag lines point to the tummy.", sBodyText)
        InsertHelpRow("Add the tummy adjustment: it lowers and widens the front at the waist so the front hangs straight.  Increase the waist ease for comfort, and lengthen the front darts or turn them into soft tucks.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check that the hem is level all round after the adjustment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Drag lines from the side seams to the tummy mean more width is needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A hem that dips at center front means too much length was added.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGArmscyesArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Armscye, Sleeves and Biceps", sBodyText)
        InsertHelpRow("The armscye must follow the body closely without binding.  Wrinkles from the underarm towards the bust or shoulder blades mean the armhole is too low or too shallow in front or back.", sBodyText)
        InsertHelpRow("Use the armhole depth to raise or lower the underarm, and the armhole shape to move the front and back curves.  For full biceps add ease to the sleeve at the bicep line and check the cap height: a lower cap gives more movement, a higher cap a cleaner fit.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Raise the armhole if the garment lifts when the arm is raised.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Lower it if it cuts into the underarm.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Increase the cap ease if the sleeve pulls across the top of the arm.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGBrasArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting Bras", sBodyText)
        InsertHelpRow("A bra fits when the band sits level around the body, the center piece lies flat against the breastbone and the cups hold the breast without gaping or spilling.", sBodyText)
        InsertHelpRow("The band does most of the support: tighten it with a firmer stretch type if it rides up at the back.  Adjust the cup height and the strap offset so the straps stay on the shoulders without digging in.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Gaping at the top of the cup: reduce the upper cup height.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Center piece lifting: the cups are too small.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Straps slipping: move them closer together with the strap offset.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGBustArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Bust and Bust Darts", sBodyText)
        InsertHelpRow("Bust darts shape the front over the bust.  Their points should sit about an inch from the bust point, pointing at it from the side, the waist or the shoulder.", sBodyText)
        InsertHelpRow("If the dart points sit too high or low, move them with the dart point vertical setting; too far in or out, with the dart point horizontal setting.  For a fuller cup use the bust cup adjustment, which adds length and width at the bust.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Drag lines pointing to the bust: the front needs more room there.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Pointed fabric beyond the bust: shorten the dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Loose fabric above the bust: take out length above the bust or deepen the shoulder dart.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGButtocksArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Buttocks", sBodyText)
        InsertHelpRow("Full buttocks pull the back of skirts and pants up and in under the seat; flat buttocks leave loose folds below the waist at the back.", sBodyText)
        InsertHelpRow("For full buttocks lengthen the back crotch with the back crotch extension and add hip ease; for flat buttocks shorten the back crotch and reduce the back dart.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Wrinkles under the seat pointing to the crotch: the back crotch is too short.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Loose folds below the back waist: the back is too long or too wide.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back hem rising: add length over the seat.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGChestArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Chest and Shoulder Blades", sBodyText)
        InsertHelpRow("The upper chest and the shoulder blades decide how a garment hangs from the shoulders.  A hollow chest leaves loose folds below the front neckline; prominent shoulder blades pull the back up.", sBodyText)
        InsertHelpRow("Move the front or back armhole shape to take out or add width across the chest and back, and use the upper back dart for rounded shoulder blades.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Folds across the upper chest: reduce the front chest width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Pulling across the back: add back width or an upper back dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back neckline standing away: shorten the back neck or add a neck dart.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGCrotchArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Crotch", sBodyText)
        InsertHelpRow("The crotch seam must follow the body from the front waist, between the legs, to the back waist.  Its length and shape decide how pants fit.", sBodyText)
        InsertHelpRow("Lengthen or shorten the crotch with the crotch ease and extensions, and change its curve with the crotch cut (slacks, trousers, jeans) and the crotch shape settings.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Smile lines in front: the front crotch is too short.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Frown lines: it is too long.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Fabric bunching below the seat: the back crotch curve is too shallow.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGHipsArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Hips and Thighs", sBodyText)
        InsertHelpRow("The hip should skim the body with enough ease to sit and walk.  Drag lines from the hip to the waist mean the hip is too narrow; side seams that swing forward or back mean the hip is uneven.", sBodyText)
        InsertHelpRow("Adjust the hip ease, the hip depth (where the fullest part sits) and the hip shape (the curve from waist to hip).", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Horizontal wrinkles across the hip: add hip ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A side seam that bows out at the hip: lower the hip depth.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A high, rounded hip: reshape the side seam with the hip shape.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGNeckArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Neck", sBodyText)
        InsertHelpRow("A neckline fits when it lies flat around the base of the neck without gaping or pulling.", sBodyText)
        InsertHelpRow("Widen or narrow it with the neck width, lower it with the neck depth and move its curve with the neck shape.  A forward head needs more length at the back neck and less at the front.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Gaping at the front neck: narrow the neck or add a small neck dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Pulling at the back neck: lengthen the back.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Collar standing away from the neck: reduce the neck width.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGShouldersArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Shoulders", sBodyText)
        InsertHelpRow("The shoulder seam should run along the top of the shoulder from the side of the neck to the shoulder point.", sBodyText)
        InsertHelpRow("Square shoulders need the shoulder height raised; sloping shoulders need it lowered.  Narrow or broad shoulders are corrected with the shoulder length, and forward shoulders with the shoulder point.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Drag lines from the neck to the underarm: lower the shoulder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Folds below the shoulder point: raise the shoulder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sleeves hanging off the shoulder: shorten the shoulder length.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGTummyArticle(ByRef sBodyText As String)
        InsertHelpH1("Fit and Flatter a Tummy", sBodyText)
        InsertHelpRow("A soft tummy is flattered by garments that skim rather than cling: a little more ease over the front, vertical lines and darts that end above the fullest part.", sBodyText)
        InsertHelpRow("Use the tummy adjustment to lengthen and widen the front at the waist, choose a semi-fitted waist and move front darts away from center front or turn them into tucks.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose vertical seams such as princess lines.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Avoid horizontal seams at the fullest part.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Keep the hem level: check it after every adjustment.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGUpperBackArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Upper Back", sBodyText)
        InsertHelpRow("A rounded upper back pulls the back hem up and the back neckline down; a very straight back leaves folds below the neck.", sBodyText)
        InsertHelpRow("Add length and shaping over the shoulder blades with the upper back dart (shoulder or neckline dart) and add back width if the garment pulls across the back.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back hem rising: lengthen the upper back.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back neckline gaping: add a neck dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Folds below the back neck: shorten the upper back.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FGWaistArticle(ByRef sBodyText As String)
        InsertHelpH1("Fitting the Waist", sBodyText)
        InsertHelpRow("The waistline should sit at the natural waist, level all round, with enough ease to breathe and sit.", sBodyText)
        InsertHelpRow("Adjust the waist ease, the waist darts and the side seams.  Lower the waist at center front or back with the center waist drops if the body is not level.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Waistline dipping at the back: shorten the back waist length.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Waistband rolling: add ease or reduce the waistband width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Folds above the waist: the bodice is too long.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub AdaptiveClothingArticle(ByRef sBodyText As String)
        InsertHelpH1("Adaptive Clothing", sBodyText)
        InsertHelpRow("Adaptive clothing is made to be put on and worn easily by people who dress seated, have limited movement or use aids.", sBodyText)
        InsertHelpRow("Choose openings that reach where they are needed (side, shoulder or full back closures), closures that are easy to handle (hook and loop tape, magnets, large buttons) and extra ease where the body bends.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Seated figure charts add length at the back and shorten the front.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Flat seams avoid pressure points.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Label the front and back inside the garment.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub ColorBlockingArticle(ByRef sBodyText As String)
        InsertHelpH1("Color Blocking", sBodyText)
        InsertHelpRow("Color blocking divides a garment into pieces of different colours along its seams: yokes, princess lines, panels and side pieces.", sBodyText)
        InsertHelpRow("Draft the style with the seams you want, print the pattern and cut each piece from its own fabric.  Add seam allowance to every new edge.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Dark colours at the sides make a figure look narrower.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Match the grain of all pieces.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use fabrics of the same weight and care.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub CustomPaperSizesArticle(ByRef sBodyText As String)
        InsertHelpH1("Custom Paper Sizes", sBodyText)
        InsertHelpRow("Patterns can be printed on any paper size your printer or a plotter takes.  Set the paper size in the printer settings before printing.", sBodyText)
        InsertHelpRow("Large-format printers and copy shops can print a whole pattern on one sheet from a PDF file.  Always check the calibration square after printing.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Letter and A4 print in tiles.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Plotter rolls print whole pieces.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Keep the scale at 100%.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub EditPhotosArticle(ByRef sBodyText As String)
        InsertHelpH1("Editing Digital Photos", sBodyText)
        InsertHelpRow("Photos added to charts and styles should be small: no larger than 1000 KB and about 1000 pixels wide.", sBodyText)
        InsertHelpRow("Use any photo editor to crop the photo, straighten it and resize (scale) it before adding it.  Save it as a PNG or JPG file.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Crop close to the figure.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Photograph against a plain background.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use even light without strong shadows.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub FabricCalcArticle(ByRef sBodyText As String)
        InsertHelpH1("Specialty Fabrics", sBodyText)
        InsertHelpRow("Napped, pile and one-way prints must be cut with all pieces pointing the same way, which needs more fabric.  Large prints and plaids need extra fabric for matching.", sBodyText)
        InsertHelpRow("Use the Yardage Calculator to lay out the pieces on the fabric width and read the length needed.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Add 10% for matching plaids and stripes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Cut velvet with the pile running up.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stretch fabrics need the stretch type set.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub KnitsArticle(ByRef sBodyText As String)
        InsertHelpH1("Adjusting for Knits", sBodyText)
        InsertHelpRow("Knit fabrics stretch, so knit garments need less ease and are reduced by the fabric's stretch.", sBodyText)
        InsertHelpRow("Measure the stretch with the stretch gauge, choose the stretch type in the settings and reduce the ease.  Use stretch stitches or a serger for the seams.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stable knits need little reduction.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Four-way stretch knits are reduced both ways.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stabilize shoulders and necklines with tape.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub PDFDriversArticle(ByRef sBodyText As String)
        InsertHelpH1("Installing a PDF Driver", sBodyText)
        InsertHelpRow("A PDF printer driver lets any program print to a PDF file.  Most systems include one; otherwise install a free PDF printer.", sBodyText)
        InsertHelpRow("Choose it as the printer, print, and give the file a name.  The PDF can then be printed at a copy shop or sent by e-mail.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Keep the page scale at 100%.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check the calibration square in the PDF.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Name the file after the style.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub PowerTeeArticle(ByRef sBodyText As String)
        InsertHelpH1("The Power Tee", sBodyText)
        InsertHelpRow("The power tee is a basic T-shirt that fits your measurements exactly and is the starting point for many knit tops.", sBodyText)
        InsertHelpRow("Draft a knit top with a jewel neckline, short or long sleeves and a straight hem.  Sew it in a stable knit and use it to check the fit of the shoulders, bust and sleeves.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Finish the neckline with a binding.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a twin needle for the hems.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Keep the tee as your fitting reference.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub PrintingPDFArticle(ByRef sBodyText As String)
        InsertHelpH1("Printing to PDF", sBodyText)
        InsertHelpRow("Print the patterns, summary or guide sheet to a PDF file by choosing a PDF printer.  The PDF keeps the exact scale of the pattern.", sBodyText)
        InsertHelpRow("Open the PDF and print it at actual size (100%, no fit to page).  Measure the calibration square before cutting.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose the paper size before printing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Turn off page scaling.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Print one page first to check.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub ProjectorPrintingArticle(ByRef sBodyText As String)
        InsertHelpH1("Projecting Your Patterns", sBodyText)
        InsertHelpRow("A projector over the cutting table can show the pattern at full size directly on the fabric.", sBodyText)
        InsertHelpRow("Save the patterns as a PDF, open them in projection software, calibrate the projector with the calibration square and trace or cut around the projected pieces.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Calibrate every time the projector moves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a matte cutting surface.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Work in a darkened room.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub TracingPatternsArticle(ByRef sBodyText As String)
        InsertHelpH1("Tracing Digital Patterns", sBodyText)
        InsertHelpRow("Pattern pieces can be traced onto pattern paper or card for repeated use.", sBodyText)
        InsertHelpRow("Print the pattern, assemble the pages, then trace each piece with its grainline, notches and markings.  Label every piece with the style name and size.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use a tracing wheel for curves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Transfer every marking.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Keep traced pieces flat.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub AnatomyCollarsArticle(ByRef sBodyText As String)
        InsertHelpH1("Anatomy of the Collar", sBodyText)
        InsertHelpRow("A collar has a neck edge sewn to the garment's neckline, a fall that turns down and a stand between them.  The roll line is where it turns.", sBodyText)
        InsertHelpRow("Flat collars (Peter Pan, sailor) have almost no stand; shirt collars sit on a band; notched and shawl collars roll into lapels at the front.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The collar's neck edge matches the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The undercollar is cut slightly smaller.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Interface the upper collar.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub AnatomyDartsArticle(ByRef sBodyText As String)
        InsertHelpH1("Anatomy of the Dart", sBodyText)
        InsertHelpRow("A dart is a wedge of fabric stitched out to shape flat fabric over a curve of the body.  It has two legs and a point.", sBodyText)
        InsertHelpRow("Bust darts shape the front, waist darts the waist, shoulder and neck darts the upper back.  A dart can be moved around its point without changing the fit.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stitch from the wide end to the point.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Tie the threads at the point.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press bust darts down and vertical darts towards the center.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub AnatomyPocketsArticle(ByRef sBodyText As String)
        InsertHelpH1("Anatomy of the Pocket", sBodyText)
        InsertHelpRow("Pockets are patch pockets sewn on the outside, in-seam pockets hidden in a seam, and welt or slash pockets cut into the garment.", sBodyText)
        InsertHelpRow("A pocket has an opening, a bag and often a flap.  Its size should fit the hand and sit where the hand falls.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patch pockets need a facing at the top.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Side seam pockets need a bag of lining fabric.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Reinforce the corners.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub AnatomySleevesArticle(ByRef sBodyText As String)
        InsertHelpH1("Anatomy of the Sleeve", sBodyText)
        InsertHelpRow("A set-in sleeve has a cap that fits the armhole, an underarm seam and a hem or cuff.  The cap height and ease decide how it hangs.", sBodyText)
        InsertHelpRow("Raglan, kimono and dolman sleeves are cut with part of the bodice; two-piece sleeves follow the bend of the elbow.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Match the front and back notches.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ease the cap, do not gather it.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The elbow dart points to the elbow.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub AnatomySlopersArticle(ByRef sBodyText As String)
        InsertHelpH1("Anatomy of the Sloper", sBodyText)
        InsertHelpRow("A sloper (fit garment) is a basic pattern without style lines, fitted to the body with just enough ease to move.", sBodyText)
        InsertHelpRow("All styles are drafted from it, so fitting the sloper first corrects the fit of every style made from it.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sew the sloper in a stable fabric.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Mark the bust, waist and hip lines.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Record every change in the fit defaults.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub UnderstandingDartsArticle(ByRef sBodyText As String)
        InsertHelpH1("Understanding Darts", sBodyText)
        InsertHelpRow("Darts turn flat fabric into a shape.  The amount they take out is the difference between two body measurements, such as bust and waist.", sBodyText)
        InsertHelpRow("The same amount can be divided among several darts, moved to another seam or turned into gathers, tucks or princess seams.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "More darts give a smoother shape.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Shorter darts give a softer shape.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Princess seams replace darts with seams.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub UnderstandingEaseArticle(ByRef sBodyText As String)
        InsertHelpH1("Understanding Ease", sBodyText)
        InsertHelpRow("Ease is the difference between the body measurement and the garment measurement.  Wearing ease lets you move; design ease gives the style its look.", sBodyText)
        InsertHelpRow("Close fitting garments have little ease, classic garments a moderate amount and oversized garments a lot.  Knits may have negative ease.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check the ease chart for each fit.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Jackets need more ease than shirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Reduce ease for stretch fabrics.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    Friend Sub UnderstandingPantsArticle(ByRef sBodyText As String)
        InsertHelpH1("Understanding Pants", sBodyText)
        InsertHelpRow("Pants are shaped by the crotch: its length, depth and curve, front and back.  The legs hang from it.", sBodyText)
        InsertHelpRow("The back crotch is longer and more curved than the front to allow for the seat.  Slacks, trousers and jeans differ in the crotch curve and the leg width.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take the crotch length carefully.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Fit the crotch before the legs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press creases along the grainline.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

End Module
