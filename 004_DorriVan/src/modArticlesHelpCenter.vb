Option Explicit On

''' <summary>
''' Help center articles on fitting by body area, printing, fabrics, utilities and the anatomy of garment
''' parts (modArticlesWord.CreateArticle): each appends its heading, text and a list of tips to sBodyText.
''' </summary>
Module modArticlesHelpCenter

    ''' <summary>
    ''' An article: its heading, two paragraphs and a list of tips.
    ''' </summary>
    Private Sub WriteArticle(ByVal sTitle As String, ByVal sText1 As String, ByVal sText2 As String, ByVal sTips() As String, ByRef sBodyText As String)
        ' Writes the parts in a fixed order into the one sBodyText that every helper receives by
        ' reference: the heading, then the two paragraphs in the order passed, then the tip list.
        ' Both paragraphs are always written, even when one of them is empty.
        InsertHelpH1(sTitle, sBodyText)
        InsertHelpRow(sText1, sBodyText)
        InsertHelpRow(sText2, sBodyText)
        CreateBulletListRowHTML("3", sBodyText)
        ' Tips are written in array order, so the order of the literal in each article is the
        ' order the reader sees. An empty array writes an empty list. Passing Nothing makes For
        ' Each throw before the list is closed, which leaves sBodyText with an open list.
        For Each sTip As String In sTips
            ' GetArrowColor is called again for each tip rather than once per article, so every
            ' bullet uses whatever value it returns at that moment.
            AppendBulletItemHTMLArrow(GetArrowColor, sTip, sBodyText)
        Next
        EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Like every article below, this makes one WriteArticle call with a heading, two paragraphs
    ''' and a literal array of three tips. Calling several articles in a row stacks them in
    ''' sBodyText in call order. This article and FGTummyArticle both describe the tummy adjustment,
    ''' so a change to that setting affects the text of both.
    ''' </summary>
    Friend Sub FGAbdomenArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Abdomen", "A full or prominent abdomen pulls the front of a garment up and out: the hem rises at center front, the side seams swing forward and drag lines point to the tummy.",
                     "Add the tummy adjustment: it lowers and widens the front at the waist so the front hangs straight.  Increase the waist ease for comfort, and lengthen the front darts or turn them into soft tucks.",
                     {"Check that the hem is level all round after the adjustment.",
                      "Drag lines from the side seams to the tummy mean more width is needed.",
                      "A hem that dips at center front means too much length was added."}, sBodyText)
    End Sub

    ''' <summary>
    ''' The second paragraph refers to the armhole depth, armhole shape and sleeve cap settings by
    ''' their descriptive names. These are plain text, so renaming a setting elsewhere does not
    ''' change them here.
    ''' </summary>
    Friend Sub FGArmscyesArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Armscye, Sleeves and Biceps", "The armscye must follow the body closely without binding.  Wrinkles from the underarm towards the bust or shoulder blades mean the armhole is too low or too shallow in front or back.",
                     "Use the armhole depth to raise or lower the underarm, and the armhole shape to move the front and back curves.  For full biceps add ease to the sleeve at the bicep line and check the cap height: a lower cap gives more movement, a higher cap a cleaner fit.",
                     {"Raise the armhole if the garment lifts when the arm is raised.",
                      "Lower it if it cuts into the underarm.",
                      "Increase the cap ease if the sleeve pulls across the top of the arm."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the stretch type, cup height and strap offset. The stretch type also appears in
    ''' KnitsArticle and FabricCalcArticle.
    ''' </summary>
    Friend Sub FGBrasArticle(ByRef sBodyText As String)
        WriteArticle("Fitting Bras", "A bra fits when the band sits level around the body, the center piece lies flat against the breastbone and the cups hold the breast without gaping or spilling.",
                     "The band does most of the support: tighten it with a firmer stretch type if it rides up at the back.  Adjust the cup height and the strap offset so the straps stay on the shoulders without digging in.",
                     {"Gaping at the top of the cup: reduce the upper cup height.",
                      "Center piece lifting: the cups are too small.",
                      "Straps slipping: move them closer together with the strap offset."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the dart point vertical and horizontal settings and the bust cup adjustment. The
    ''' dart material is also covered in AnatomyDartsArticle and UnderstandingDartsArticle.
    ''' </summary>
    Friend Sub FGBustArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Bust and Bust Darts", "Bust darts shape the front over the bust.  Their points should sit about an inch from the bust point, pointing at it from the side, the waist or the shoulder.",
                     "If the dart points sit too high or low, move them with the dart point vertical setting; too far in or out, with the dart point horizontal setting.  For a fuller cup use the bust cup adjustment, which adds length and width at the bust.",
                     {"Drag lines pointing to the bust: the front needs more room there.",
                      "Pointed fabric beyond the bust: shorten the dart.",
                      "Loose fabric above the bust: take out length above the bust or deepen the shoulder dart."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the back crotch extension. Crotch length and shape are also covered in
    ''' FGCrotchArticle and UnderstandingPantsArticle.
    ''' </summary>
    Friend Sub FGButtocksArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Buttocks", "Full buttocks pull the back of skirts and pants up and in under the seat; flat buttocks leave loose folds below the waist at the back.",
                     "For full buttocks lengthen the back crotch with the back crotch extension and add hip ease; for flat buttocks shorten the back crotch and reduce the back dart.",
                     {"Wrinkles under the seat pointing to the crotch: the back crotch is too short.",
                      "Loose folds below the back waist: the back is too long or too wide.",
                      "Back hem rising: add length over the seat."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the front and back armhole shape, as FGArmscyesArticle does, and to the upper back
    ''' dart used in FGUpperBackArticle.
    ''' </summary>
    Friend Sub FGChestArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Chest and Shoulder Blades", "The upper chest and the shoulder blades decide how a garment hangs from the shoulders.  A hollow chest leaves loose folds below the front neckline; prominent shoulder blades pull the back up.",
                     "Move the front or back armhole shape to take out or add width across the chest and back, and use the upper back dart for rounded shoulder blades.",
                     {"Folds across the upper chest: reduce the front chest width.",
                      "Pulling across the back: add back width or an upper back dart.",
                      "Back neckline standing away: shorten the back neck or add a neck dart."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Lists the crotch cut choices (slacks, trousers, jeans). UnderstandingPantsArticle names the
    ''' same three.
    ''' </summary>
    Friend Sub FGCrotchArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Crotch", "The crotch seam must follow the body from the front waist, between the legs, to the back waist.  Its length and shape decide how pants fit.",
                     "Lengthen or shorten the crotch with the crotch ease and extensions, and change its curve with the crotch cut (slacks, trousers, jeans) and the crotch shape settings.",
                     {"Smile lines in front: the front crotch is too short.",
                      "Frown lines: it is too long.",
                      "Fabric bunching below the seat: the back crotch curve is too shallow."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the hip ease, hip depth and hip shape, and gives a short meaning for each in
    ''' brackets.
    ''' </summary>
    Friend Sub FGHipsArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Hips and Thighs", "The hip should skim the body with enough ease to sit and walk.  Drag lines from the hip to the waist mean the hip is too narrow; side seams that swing forward or back mean the hip is uneven.",
                     "Adjust the hip ease, the hip depth (where the fullest part sits) and the hip shape (the curve from waist to hip).",
                     {"Horizontal wrinkles across the hip: add hip ease.",
                      "A side seam that bows out at the hip: lower the hip depth.",
                      "A high, rounded hip: reshape the side seam with the hip shape."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the neck width, depth and shape. Its tips overlap with the neck dart advice in
    ''' FGUpperBackArticle and FGChestArticle.
    ''' </summary>
    Friend Sub FGNeckArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Neck", "A neckline fits when it lies flat around the base of the neck without gaping or pulling.",
                     "Widen or narrow it with the neck width, lower it with the neck depth and move its curve with the neck shape.  A forward head needs more length at the back neck and less at the front.",
                     {"Gaping at the front neck: narrow the neck or add a small neck dart.",
                      "Pulling at the back neck: lengthen the back.",
                      "Collar standing away from the neck: reduce the neck width."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the shoulder height, shoulder length and shoulder point.
    ''' </summary>
    Friend Sub FGShouldersArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Shoulders", "The shoulder seam should run along the top of the shoulder from the side of the neck to the shoulder point.",
                     "Square shoulders need the shoulder height raised; sloping shoulders need it lowered.  Narrow or broad shoulders are corrected with the shoulder length, and forward shoulders with the shoulder point.",
                     {"Drag lines from the neck to the underarm: lower the shoulder.",
                      "Folds below the shoulder point: raise the shoulder.",
                      "Sleeves hanging off the shoulder: shorten the shoulder length."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Covers the same front waist adjustment as FGAbdomenArticle, but its tips are about style
    ''' choices rather than fitting faults.
    ''' </summary>
    Friend Sub FGTummyArticle(ByRef sBodyText As String)
        WriteArticle("Fit and Flatter a Tummy", "A soft tummy is flattered by garments that skim rather than cling: a little more ease over the front, vertical lines and darts that end above the fullest part.",
                     "Use the tummy adjustment to lengthen and widen the front at the waist, choose a semi-fitted waist and move front darts away from center front or turn them into tucks.",
                     {"Choose vertical seams such as princess lines.",
                      "Avoid horizontal seams at the fullest part.",
                      "Keep the hem level: check it after every adjustment."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the upper back dart in its shoulder and neckline forms, as FGChestArticle does.
    ''' </summary>
    Friend Sub FGUpperBackArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Upper Back", "A rounded upper back pulls the back hem up and the back neckline down; a very straight back leaves folds below the neck.",
                     "Add length and shaping over the shoulder blades with the upper back dart (shoulder or neckline dart) and add back width if the garment pulls across the back.",
                     {"Back hem rising: lengthen the upper back.",
                      "Back neckline gaping: add a neck dart.",
                      "Folds below the back neck: shorten the upper back."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the waist ease, waist darts and center waist drops.
    ''' </summary>
    Friend Sub FGWaistArticle(ByRef sBodyText As String)
        WriteArticle("Fitting the Waist", "The waistline should sit at the natural waist, level all round, with enough ease to breathe and sit.",
                     "Adjust the waist ease, the waist darts and the side seams.  Lower the waist at center front or back with the center waist drops if the body is not level.",
                     {"Waistline dipping at the back: shorten the back waist length.",
                      "Waistband rolling: add ease or reduce the waistband width.",
                      "Folds above the waist: the bodice is too long."}, sBodyText)
    End Sub

    ''' <summary>
    ''' One of the general articles that follow the fitting series. It uses the same WriteArticle
    ''' layout with three tips.
    ''' </summary>
    Friend Sub AdaptiveClothingArticle(ByRef sBodyText As String)
        WriteArticle("Adaptive Clothing", "Adaptive clothing is made to be put on and worn easily by people who dress seated, have limited movement or use aids.",
                     "Choose openings that reach where they are needed (side, shoulder or full back closures), closures that are easy to handle (hook and loop tape, magnets, large buttons) and extra ease where the body bends.",
                     {"Seated figure charts add length at the back and shorten the front.",
                      "Flat seams avoid pressure points.",
                      "Label the front and back inside the garment."}, sBodyText)
    End Sub

    ''' <summary>
    ''' A sewing technique article. It refers to no program setting.
    ''' </summary>
    Friend Sub ColorBlockingArticle(ByRef sBodyText As String)
        WriteArticle("Color Blocking", "Color blocking divides a garment into pieces of different colours along its seams: yokes, princess lines, panels and side pieces.",
                     "Draft the style with the seams you want, print the pattern and cut each piece from its own fabric.  Add seam allowance to every new edge.",
                     {"Dark colours at the sides make a figure look narrower.",
                      "Match the grain of all pieces.",
                      "Use fabrics of the same weight and care."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Belongs with PDFDriversArticle, PrintingPDFArticle and ProjectorPrintingArticle. All of them
    ''' mention the calibration square or 100% scale, so printing advice is repeated across the
    ''' four.
    ''' </summary>
    Friend Sub CustomPaperSizesArticle(ByRef sBodyText As String)
        WriteArticle("Custom Paper Sizes", "Patterns can be printed on any paper size your printer or a plotter takes.  Set the paper size in the printer settings before printing.",
                     "Large-format printers and copy shops can print a whole pattern on one sheet from a PDF file.  Always check the calibration square after printing.",
                     {"Letter and A4 print in tiles.",
                      "Plotter rolls print whole pieces.",
                      "Keep the scale at 100%."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Gives fixed limits for photo size (1000 KB, about 1000 pixels wide) as text only. This
    ''' method does not check anything against them.
    ''' </summary>
    Friend Sub EditPhotosArticle(ByRef sBodyText As String)
        WriteArticle("Editing Digital Photos", "Photos added to charts and styles should be small: no larger than 1000 KB and about 1000 pixels wide.",
                     "Use any photo editor to crop the photo, straighten it and resize (scale) it before adding it.  Save it as a PNG or JPG file.",
                     {"Crop close to the figure.",
                      "Photograph against a plain background.",
                      "Use even light without strong shadows."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Sends the reader to the Yardage Calculator, the separate program the home screen starts with
    ''' its own button.
    ''' </summary>
    Friend Sub FabricCalcArticle(ByRef sBodyText As String)
        WriteArticle("Specialty Fabrics", "Napped, pile and one-way prints must be cut with all pieces pointing the same way, which needs more fabric.  Large prints and plaids need extra fabric for matching.",
                     "Use the Yardage Calculator to lay out the pieces on the fabric width and read the length needed.",
                     {"Add 10% for matching plaids and stripes.",
                      "Cut velvet with the pile running up.",
                      "Stretch fabrics need the stretch type set."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to the stretch gauge and the stretch type in the settings.
    ''' </summary>
    Friend Sub KnitsArticle(ByRef sBodyText As String)
        WriteArticle("Adjusting for Knits", "Knit fabrics stretch, so knit garments need less ease and are reduced by the fabric's stretch.",
                     "Measure the stretch with the stretch gauge, choose the stretch type in the settings and reduce the ease.  Use stretch stitches or a serger for the seams.",
                     {"Stable knits need little reduction.",
                      "Four-way stretch knits are reduced both ways.",
                      "Stabilize shoulders and necklines with tape."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Printing article. Its tips repeat the scale and calibration square checks found in
    ''' PrintingPDFArticle.
    ''' </summary>
    Friend Sub PDFDriversArticle(ByRef sBodyText As String)
        WriteArticle("Installing a PDF Driver", "A PDF printer driver lets any program print to a PDF file.  Most systems include one; otherwise install a free PDF printer.",
                     "Choose it as the printer, print, and give the file a name.  The PDF can then be printed at a copy shop or sent by e-mail.",
                     {"Keep the page scale at 100%.",
                      "Check the calibration square in the PDF.",
                      "Name the file after the style."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Describes drafting a knit top from named style choices (neckline, sleeves, hem). It does not
    ''' call any drafting code.
    ''' </summary>
    Friend Sub PowerTeeArticle(ByRef sBodyText As String)
        WriteArticle("The Power Tee", "The power tee is a basic T-shirt that fits your measurements exactly and is the starting point for many knit tops.",
                     "Draft a knit top with a jewel neckline, short or long sleeves and a straight hem.  Sew it in a stable knit and use it to check the fit of the shoulders, bust and sleeves.",
                     {"Finish the neckline with a binding.",
                      "Use a twin needle for the hems.",
                      "Keep the tee as your fitting reference."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Printing article. It gives the same page scaling advice as CustomPaperSizesArticle and
    ''' PDFDriversArticle.
    ''' </summary>
    Friend Sub PrintingPDFArticle(ByRef sBodyText As String)
        WriteArticle("Printing to PDF", "Print the patterns, summary or guide sheet to a PDF file by choosing a PDF printer.  The PDF keeps the exact scale of the pattern.",
                     "Open the PDF and print it at actual size (100%, no fit to page).  Measure the calibration square before cutting.",
                     {"Choose the paper size before printing.",
                      "Turn off page scaling.",
                      "Print one page first to check."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Printing article. It also uses the calibration square, here to calibrate the projector.
    ''' </summary>
    Friend Sub ProjectorPrintingArticle(ByRef sBodyText As String)
        WriteArticle("Projecting Your Patterns", "A projector over the cutting table can show the pattern at full size directly on the fabric.",
                     "Save the patterns as a PDF, open them in projection software, calibrate the projector with the calibration square and trace or cut around the projected pieces.",
                     {"Calibrate every time the projector moves.",
                      "Use a matte cutting surface.",
                      "Work in a darkened room."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Printing article about reusing printed pieces. It refers to no program setting.
    ''' </summary>
    Friend Sub TracingPatternsArticle(ByRef sBodyText As String)
        WriteArticle("Tracing Digital Patterns", "Pattern pieces can be traced onto pattern paper or card for repeated use.",
                     "Print the pattern, assemble the pages, then trace each piece with its grainline, notches and markings.  Label every piece with the style name and size.",
                     {"Use a tracing wheel for curves.",
                      "Transfer every marking.",
                      "Keep traced pieces flat."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Starts the anatomy series. Each anatomy article uses the same WriteArticle layout.
    ''' </summary>
    Friend Sub AnatomyCollarsArticle(ByRef sBodyText As String)
        WriteArticle("Anatomy of the Collar", "A collar has a neck edge sewn to the garment's neckline, a fall that turns down and a stand between them.  The roll line is where it turns.",
                     "Flat collars (Peter Pan, sailor) have almost no stand; shirt collars sit on a band; notched and shawl collars roll into lapels at the front.",
                     {"The collar's neck edge matches the neckline.",
                      "The undercollar is cut slightly smaller.",
                      "Interface the upper collar."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Anatomy article. Its statement that a dart can be moved around its point is repeated in
    ''' UnderstandingDartsArticle.
    ''' </summary>
    Friend Sub AnatomyDartsArticle(ByRef sBodyText As String)
        WriteArticle("Anatomy of the Dart", "A dart is a wedge of fabric stitched out to shape flat fabric over a curve of the body.  It has two legs and a point.",
                     "Bust darts shape the front, waist darts the waist, shoulder and neck darts the upper back.  A dart can be moved around its point without changing the fit.",
                     {"Stitch from the wide end to the point.",
                      "Tie the threads at the point.",
                      "Press bust darts down and vertical darts towards the center."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Anatomy article. It refers to no program setting.
    ''' </summary>
    Friend Sub AnatomyPocketsArticle(ByRef sBodyText As String)
        WriteArticle("Anatomy of the Pocket", "Pockets are patch pockets sewn on the outside, in-seam pockets hidden in a seam, and welt or slash pockets cut into the garment.",
                     "A pocket has an opening, a bag and often a flap.  Its size should fit the hand and sit where the hand falls.",
                     {"Patch pockets need a facing at the top.",
                      "Side seam pockets need a bag of lining fabric.",
                      "Reinforce the corners."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Anatomy article. The cap height and ease it describes match the sleeve cap advice in
    ''' FGArmscyesArticle.
    ''' </summary>
    Friend Sub AnatomySleevesArticle(ByRef sBodyText As String)
        WriteArticle("Anatomy of the Sleeve", "A set-in sleeve has a cap that fits the armhole, an underarm seam and a hem or cuff.  The cap height and ease decide how it hangs.",
                     "Raglan, kimono and dolman sleeves are cut with part of the bodice; two-piece sleeves follow the bend of the elbow.",
                     {"Match the front and back notches.",
                      "Ease the cap, do not gather it.",
                      "The elbow dart points to the elbow."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Anatomy article. It refers to the fit defaults, where changes to the sloper are recorded.
    ''' </summary>
    Friend Sub AnatomySlopersArticle(ByRef sBodyText As String)
        WriteArticle("Anatomy of the Sloper", "A sloper (fit garment) is a basic pattern without style lines, fitted to the body with just enough ease to move.",
                     "All styles are drafted from it, so fitting the sloper first corrects the fit of every style made from it.",
                     {"Sew the sloper in a stable fabric.",
                      "Mark the bust, waist and hip lines.",
                      "Record every change in the fit defaults."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Starts the understanding series. It explains dart intake as the difference between two body
    ''' measurements.
    ''' </summary>
    Friend Sub UnderstandingDartsArticle(ByRef sBodyText As String)
        WriteArticle("Understanding Darts", "Darts turn flat fabric into a shape.  The amount they take out is the difference between two body measurements, such as bust and waist.",
                     "The same amount can be divided among several darts, moved to another seam or turned into gathers, tucks or princess seams.",
                     {"More darts give a smoother shape.",
                      "Shorter darts give a softer shape.",
                      "Princess seams replace darts with seams."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Refers to an ease chart for each fit. Its note on reducing ease for stretch fabric repeats
    ''' KnitsArticle.
    ''' </summary>
    Friend Sub UnderstandingEaseArticle(ByRef sBodyText As String)
        WriteArticle("Understanding Ease", "Ease is the difference between the body measurement and the garment measurement.  Wearing ease lets you move; design ease gives the style its look.",
                     "Close fitting garments have little ease, classic garments a moderate amount and oversized garments a lot.  Knits may have negative ease.",
                     {"Check the ease chart for each fit.",
                      "Jackets need more ease than shirts.",
                      "Reduce ease for stretch fabrics."}, sBodyText)
    End Sub

    ''' <summary>
    ''' Last article in the module. It has the same crotch and leg content as FGCrotchArticle and
    ''' FGButtocksArticle.
    ''' </summary>
    Friend Sub UnderstandingPantsArticle(ByRef sBodyText As String)
        WriteArticle("Understanding Pants", "Pants are shaped by the crotch: its length, depth and curve, front and back.  The legs hang from it.",
                     "The back crotch is longer and more curved than the front to allow for the seat.  Slacks, trousers and jeans differ in the crotch curve and the leg width.",
                     {"Take the crotch length carefully.",
                      "Fit the crotch before the legs.",
                      "Press creases along the grainline."}, sBodyText)
    End Sub

End Module
