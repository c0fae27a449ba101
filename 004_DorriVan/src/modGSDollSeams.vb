''' <summary>
''' Builds the seam-sewing steps of a guide sheet for tops, dresses, jumpsuits, skirts and pants.
''' Each Friend Sub follows the same pattern: it increments giStepCounter, inserts an image divider
''' and a step title, and appends step labels and numbered instruction rows to the caller's
''' sBodyText. It then places illustrations whose file paths it assembles from the garment's style,
''' closure, neckline, waist fit and bodice length, or calls a sleeve or inseam routine. The choices
''' are read from the shared udtStyle codes, the udtStyleText names and global flags. Closure codes
''' 3, 6 and 7 select the center-front zipper, center-back zipper and left-sideseam zipper variants.
''' The module-level fields are scratch state shared by all methods, so a value left by one call can
''' be read by a later one.
''' </summary>
Module modGSDollSeams

    ''' <summary>
    ''' Path of the single picture used by the one-image layouts (PlaceImageWithCaptionAboveHTML).
    ''' sImageName1 to sImageName3 below hold the paths for the two- and three-image layouts. Each
    ''' of the four is assigned just before it is passed on, so its value between calls means
    ''' nothing.
    ''' </summary>
    Private sImageName As String
    Private sImageName1 As String
    Private sImageName2 As String
    Private sImageName3 As String
    ''' <summary>
    ''' Heading of the current step. Every method assigns it immediately before InsertStepTitleHTML,
    ''' so it never carries a heading from one step into the next.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Style segment of skirt image file names. The skirt seam methods fill it from
    ''' GetGSSkirtCentersName or GetGSSkirtName just before building those names.
    ''' </summary>
    Private sStyle As String
    ''' <summary>
    ''' Front and back style segments of the upper and jumpsuit center-seam image names. They start
    ''' from GetGSUpperCenterSeamsStyle and GetGSBackStyle and may then be replaced by a fixed value
    ''' chosen from udtStyleText.UStyle.
    ''' </summary>
    Private sFStyle As String
    Private sBStyle As String
    ''' <summary>
    ''' Closure prefix of skirt image names when the skirt has no zipper layout. It is assigned only
    ''' in SewWTDSkirtCenterBackSeam (from GetGSLowerClosureAbbr) and SewWTDSkirtSideseams ("ZIP" or
    ''' "NC"). SewWTDSkirtCenterFrontSeam reads it without assigning it, so that method relies on
    ''' one of the other two having run earlier.
    ''' </summary>
    Private sClosure As String
    ''' <summary>
    ''' Closure abbreviations such as "ZIP", "NC" or "SNG". In the file paths they serve twice: once
    ''' as a folder name and once as a file-name prefix. SewWTDPantCenterSeams declares locals with
    ''' the same names, and those locals hide these fields inside that method.
    ''' </summary>
    Private sFClosure As String
    Private sBClosure As String
    ''' <summary>
    ''' Neckline suffixes that follow the style in upper and jumpsuit image names. Both center-seam
    ''' methods reset them to String.Empty on entry, so a neckline set by an earlier garment cannot
    ''' leak into the next file name.
    ''' </summary>
    Private sFNeck As String
    Private sBNeck As String
    ''' <summary>
    ''' Waist-fit folder segment. SewWTDUpperCenterSeams fixes it to "Unfitted";
    ''' SewWTDJumpsuitCenterSeams takes it from GetGSWaistFit.
    ''' </summary>
    Private sWaistFit As String
    ''' <summary>
    ''' Folder prefixes for the front and back images. Only SewWTDJumpsuitCenterSeams builds these;
    ''' the other methods use locals or literal folders instead.
    ''' </summary>
    Private sFImagePath As String
    Private sBImagePath As String
    ''' <summary>
    ''' Column span passed unchanged to every CreateNumberedListRowHTML call in the module, so all
    ''' instruction rows here share one span and changing it changes every row.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Garment folder segment. The upper center-seam method reads it from
    ''' GetGSSideseamsGarmentType, where the value "Sheath" selects a path without a bodice-length
    ''' folder. The jumpsuit method sets it to "Jumpsuit".
    ''' </summary>
    Private sGarment As String = ""

    ''' <summary>
    ''' Writes the "Center Seams" step for an upper garment. It settles the front and back style,
    ''' neckline, closure and garment strings, writes zipper instructions only for closure codes 3
    ''' and 6, and then shows two images. For any other closure code the step has only its title and
    ''' the front/back image pair.
    ''' </summary>
    Friend Sub SewWTDUpperCenterSeams(ByRef sBodyText As String)

        ' Cleared first because only some UStyle cases below assign a neckline. Without this, a
        ' suffix from an earlier call would stay in the image names.
        sFNeck = String.Empty
        sBNeck = String.Empty

        ' Initial style segments from the helpers. The UStyle Select below may overwrite them, so
        ' these values survive only for styles it does not list.
        sFStyle = GetGSUpperCenterSeamsStyle()
        sBStyle = GetGSBackStyle()

        sGarment = modGSFunctions.GetGSSideseamsGarmentType()

        ' Helper closure abbreviations. The UClosure tests below replace them for codes 1, 2, 3
        ' and 6, so they reach the paths unchanged only for other codes.
        sFClosure = modGSFunctions.GetGSFrontClosureAbbr()
        sBClosure = modGSFunctions.GetGSBackClosureAbbr()

        ' Waist fit is fixed here, so every path this method builds passes through an "Unfitted"
        ' folder whatever the real waist fit is.
        sWaistFit = "Unfitted"

        Dim sFrontDirectory As String, sBackDirectory As String
        ' Used only in the Case Else path layout below. Sheath paths ignore it.
        Dim sBodiceLength As String = modGSFunctions.GetGSCenterSeamsBodiceLength()

        ' The first style group forces both style segments to "Classic" and the crop group forces
        ' "CropTop". Sundress, Halter and Strapped keep the helper styles and set neckline
        ' suffixes instead. Strapped sets only the front neck, so the back name gets no suffix.
        ' Example: "Halter" gives front "StraightVee" and back "Straight".
        Select Case udtStyleText.UStyle
            Case "Ballerina", "Crossover", "Dress Shirt", "Casual Shirt", "Oversized Shirt", "Caftan"
                sFStyle = "Classic"
                sBStyle = "Classic"
            Case "Crop Top", "Cropped"
                sFStyle = "CropTop"
                sBStyle = "CropTop"
            Case "Sundress"
                sFNeck = "Straight"
                sBNeck = "Straight"
            Case "Halter"
                sFNeck = "StraightVee"
                sBNeck = "Straight"
            Case "Strapped"
                sFNeck = "Scooped"
            Case Else
        End Select

        'Handles Sheaths
        If udtStyle.UClosure = 3 Then
            ' Closure code 3 forces front "ZIP" and back "NC". Code 6 does the reverse, and codes
            ' 1 or 2 give front "SNG" and back "NC". Any other code keeps the helper
            ' abbreviations. The chosen abbreviations name both the closure folder and, in the
            ' Case Else image branch, the file prefix.
            sFClosure = "ZIP"
            sBClosure = "NC"
        ElseIf udtStyle.UClosure = 6 Then
            sBClosure = "ZIP"
            sFClosure = "NC"
            ' Set only in the back-zipper branch, and never cleared by this method. Once set, it
            ' stays True for later readers until some other code resets it, as
            ' SewWTDJumpsuitCenterSeams does.
            gbGSFCenterSeam = True
        ElseIf udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            sFClosure = "SNG"
            sBClosure = "NC"
        End If

        ' Incremented once for the single step this method writes, before the title is inserted.
        giStepCounter += 1

        sStepTitle = "Center Seams"

        ' Divider first, then title. Every method in this module uses this order.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Only zipper closures get written instructions. Each list opens with
        ' CreateNumberedListRowHTML and is closed by EndNumberedListRowHTML before anything else
        ' is added, so the rows stay paired.
        If udtStyle.UClosure = 3 Then
            InsertStepLabelHTML("Center Front  Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam." &
            "  The zipper length must extend just past the fullest part of the lower body." &
                " Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam" &
                " along the seamline from the hemline to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the center front seam line from the" &
                " zipper marking to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching " &
                "at the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        ElseIf udtStyle.UClosure = 6 Then
            ' Same item sequence as the front branch, with back wording. Keep the two in step when
            ' editing the text.
            InsertStepLabelHTML("Center Back Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam." &
            "  The zipper length must extend just past the fullest part of the lower body." &
                " Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam" &
                " along the seamline from the hemline to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the seam line from the" &
             " zipper marking to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching" &
                " at the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If


        ' Sheath paths omit the bodice-length folder. Example: garment "Sheath" with front closure
        ' "ZIP" gives GuideSheets & "SEAMS\CENTERS\Sheath\Unfitted\ZIP\". Other garments add the
        ' bodice length between the garment and the waist fit.
        Select Case sGarment
            Case "Sheath"
                sFrontDirectory = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sWaistFit & "\" _
                    & sFClosure & "\"
                sBackDirectory = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sWaistFit & "\" _
                    & sBClosure & "\"

            Case Else
                sFrontDirectory = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" _
                   & sBodiceLength & "\" & sWaistFit & "\" & sFClosure & "\"
                sBackDirectory = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" _
                    & sBodiceLength & "\" & sWaistFit & "\" & sBClosure & "\"
        End Select

        ' Code 6 shows two back images (placket, then zipper) and code 3 two front images (zipper,
        ' then placket). Other codes show front and back. Placket ("CP") names leave out the
        ' neckline. Example: code 3 with style "Classic" and no neckline gives "ZIPClassicCF.png"
        ' then "CPClassicCF.png" in the front folder.
        Select Case udtStyle.UClosure
            Case 6
                sImageName1 = sBackDirectory & "CP" & sBStyle & "CB.png"
                sImageName2 = sBackDirectory & "ZIP" & sBStyle & sBNeck & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back Placket", "Back Zipper")
            Case 3
                sImageName1 = sFrontDirectory & "ZIP" & sFStyle & sFNeck & "CF.png"
                sImageName2 = sFrontDirectory & "CP" & sFStyle & "CF.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front Zipper", "Front Placket")
            Case Else
                sImageName1 = sFrontDirectory & sFClosure & sFStyle & sFNeck & "CF.png"
                sImageName2 = sBackDirectory & sBClosure & sBStyle & sBNeck & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        End Select

    End Sub

    ''' <summary>
    ''' Writes the "Center Seams" step for a jumpsuit. The written instructions depend on the
    ''' closure abbreviation strings, while the image layout depends on the numeric
    ''' udtStyle.UClosure. A change to either mapping can make text and pictures disagree.
    ''' </summary>
    Friend Sub SewWTDJumpsuitCenterSeams(ByRef sBodyText As String)
        Dim sBodiceLength As String

        sFNeck = String.Empty
        sBNeck = String.Empty

        ' Both center-seam flags are cleared on entry and not set again here. This undoes a True
        ' left by SewWTDUpperCenterSeams for any code that reads them later.
        gbGSFCenterSeam = False
        gbGSBCenterSeam = False

        ' Fixed garment segment. It appears only in the back image path; the front path below
        ' spells its folder literally.
        sGarment = "Jumpsuit"

        sFStyle = GetGSUpperCenterSeamsStyle()
        sBStyle = GetGSBackStyle()

        sFClosure = modGSFunctions.GetGSFrontClosureAbbr()
        sBClosure = modGSFunctions.GetGSBackClosureAbbr()

        ' Unlike the upper center seams, the waist-fit folder here comes from the helper, not the
        ' fixed "Unfitted".
        sWaistFit = modGSFunctions.GetGSWaistFit()

        sBodiceLength = GetGSBodiceLength()

        ' Bib Top and Overalls force both style segments to "Straight". Strapless gives both
        ' necklines "Straight". Halter, Strapped and Sundress take only the front neckline from
        ' GetGSFNeckAbbr, so the back name has no neckline suffix for those styles.
        Select Case udtStyleText.UStyle
            Case "Bib Top", "Overalls"
                sFStyle = "Straight"
                sBStyle = "Straight"

            Case "Strapless"
                sFNeck = "Straight"
                sBNeck = "Straight"

            Case "Halter", "Strapped", "Sundress"
                sFNeck = GetGSFNeckAbbr()
        End Select

        ' For a zipper side, any style outside the listed group is forced to "Classic" on that
        ' side. Because this is ElseIf, the back style is checked only when the front is not
        ' "ZIP". Example: front "ZIP" with "Raglan" keeps the helper style, while "Ballerina"
        ' becomes "Classic".
        If sFClosure = "ZIP" Then
            Select Case udtStyleText.UStyle
                Case "Bib Top", "Dolman", "Halter", "Overalls", "Raglan", "Straight", "Strapped", "Strapless", "Sundress", "Tie Top"
                Case Else
                    sFStyle = "Classic"
            End Select
        ElseIf sBClosure = "ZIP" Then
            Select Case udtStyleText.UStyle
                Case "Bib Top", "Dolman", "Halter", "Overalls", "Raglan", "Straight", "Strapped", "Strapless", "Sundress", "Tie Top"
                Case Else
                    sBStyle = "Classic"
            End Select
        End If

        giStepCounter += 1

        sStepTitle = "Center Seams"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Construction notes are added only for small patterns, before the seam instructions.
        If gbSmallPatterns = True Then DollsConstructionNotes("Jumpsuit Center Seams", sBodyText)

        ' The three front tests compare exact strings, so at most one fires. If sFClosure is
        ' anything other than "ZIP", "SNG" or "NC", no front-seam instructions are written at all.
        ' The back tests below behave the same way.
        If sFClosure = "ZIP" Then
            InsertStepLabelHTML("Center Front  Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam." &
            "  The zipper length must extend just past the fullest part of the lower body." &
                " Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam" &
                " along the seamline from the crotch point to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the center front seam line from the" &
                " zipper marking to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        ' A single-closure front stops at the button placket. There is no zipper marking, basting
        ' or pressing-open step.
        If sFClosure = "SNG" Then
            InsertStepLabelHTML("Center Front Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center " &
                "front seam along the seamline from the crotch point to the button placket.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching " &
                "at the button placket.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        ' With no closure the seam runs the full length from crotch point to neckline.
        If sFClosure = "NC" Then
            InsertStepLabelHTML("Center Front Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center front seamline from the crotch point to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        ' Back-zipper text mirrors the front-zipper list, including the crotch-point start.
        If sBClosure = "ZIP" Then
            InsertStepLabelHTML("Center Back Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center " &
            "back seam.  The zipper length must extend just past the fullest part of the " &
            "lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam " &
                "along the seamline from the crotch point to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the seam line from the zipper marking to " &
                "the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the " &
                "zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If


        If sBClosure = "SNG" Then
            InsertStepLabelHTML("Center Back Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam" &
                " along the seamline from the crotch point to the button placket.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching " &
                "at the button placket.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        If sBClosure = "NC" Then
            InsertStepLabelHTML("Center Back Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch along the " &
                "center back seamline from the crotch point to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        ' Both paths go garment, bodice length, waist fit, then that side's closure folder.
        ' Example: bodice "X", fit "Y" and front "ZIP" give GuideSheets &
        ' "SEAMS\CENTERS\JUMPSUIT\X\Y\ZIP\".
        sFImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\" _
           & sBodiceLength & "\" & sWaistFit & "\" & sFClosure & "\"
        sBImagePath = udtImagePath.GuideSheets & "SEAMS\CENTERS\" _
           & sGarment & "\" & sBodiceLength & "\" & sWaistFit & "\" & sBClosure & "\"

        ' Codes 6 and 3 show three images and all others two. In case 6 the front file prefix is
        ' the literal "NC" inside the sFClosure folder, and in case 3 the back prefix is "NC"
        ' inside the sBClosure folder. Example: code 3 with style "Classic" gives
        ' "ZIPClassicCF.png" and "CPClassicCF.png" from the front folder.
        Select Case udtStyle.UClosure
            Case 6
                sImageName1 = sFImagePath & "NC" & sFStyle & sFNeck & "CF.png"
                sImageName2 = sBImagePath & "CP" & sBStyle & "CB.png"
                sImageName3 = sBImagePath & "ZIP" & sBStyle & sBNeck & "CB.png"
                PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back Placket", "Back Zipper")
            Case 3
                sImageName1 = sFImagePath & "ZIP" & sFStyle & sFNeck & "CF.png"
                sImageName2 = sFImagePath & "CP" & sFStyle & "CF.png"
                sImageName3 = sBImagePath & "NC" & sBStyle & sBNeck & "CB.png"
                PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front Zipper", "Front Placket", "Back")
            Case Else
                sImageName1 = sFImagePath & sFClosure & sFStyle & sFNeck & "CF.png"
                sImageName2 = sBImagePath & sBClosure & sBStyle & sBNeck & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        End Select

    End Sub

    ''' <summary>
    ''' Writes the skirt "Center Front Seam" step. Lower closure code 3 gets a placket list and a
    ''' zipper list, and any other code gets one plain list. The images depend on the same code and
    ''' on whether udtStyleText.LStyle is "Yoked".
    ''' </summary>
    Friend Sub SewWTDSkirtCenterFrontSeam(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Center Front Seam"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Fetched after the title is inserted. This method does not assign sClosure, which its
        ' non-zipper image branch reads.
        sStyle = GetGSSkirtCentersName()

        Select Case udtStyle.LClosure
            Case 3 'Zipper
                ' The zipper case writes two labelled lists: the placket version stitches only to
                ' the marking, and the zipper version adds marking, basting and clipping.
                InsertStepLabelHTML("Center Placket", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch along the center front seamline from the " &
                       "hem to the marking and back stitch at the marking", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam open." &
                    "  Seam finish must allow the seam to be pressed open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Front Zipper", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center front" &
                    " seam. The zipper length must extend just past the fullest part of the lower" &
                    " body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the fronts together " &
                    "along the center front seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the center front seam from the hem to" &
                     " the zipper marking and back stitch at the zipper marking", sBodyText)
                AppendNumberedListItemHTML("Baste the seam line from the" &
                    " zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the" &
                    " zipper marking.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper. " &
                    " Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                ' The non-zipper list has no step label, only the numbered row.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center " &
                    "front seam from the hemline to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select
        ' Yoked skirts use the yoke name from udtStyleText.LYoke in place of sStyle. Example: yoke
        ' "Curved" gives "CPYokedCurvedCFSeam.png" and "ZIPYokedCurvedCFSeam.png".
        If udtStyle.LClosure = 3 Then
            If udtStyleText.LStyle = "Yoked" Then
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\CPYoked" _
                        & udtStyleText.LYoke & "CFSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\ZIPYoked" _
                        & udtStyleText.LYoke & "CFSeam.png"
            Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\CP" _
                        & sStyle & "CFSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\ZIP" _
                        & sStyle & "CFSeam.png"
            End If
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Placket", "Zipper")
        Else
            ' The prefix here is the sClosure value stored by whichever skirt back-seam or
            ' side-seam call ran last. Calling this method first leaves that prefix unset in the
            ' name.
            If udtStyleText.LStyle = "Yoked" Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure _
                            & "Yoked" & udtStyleText.LYoke & "CFSeam.png"
            Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure _
                        & sStyle & "CFSeam.png"
            End If
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Back-seam counterpart of the skirt front-seam step. It keys the zipper layout on lower
    ''' closure code 6 and assigns sClosure itself before building the image names.
    ''' </summary>
    Friend Sub SewWTDSkirtCenterBackSeam(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Center Back Seam"
        sStyle = GetGSSkirtCentersName()
        ' Assigned here, so this method's own non-zipper image is not affected by earlier calls.
        ' The value stays in the field for SewWTDSkirtCenterFrontSeam to read later.
        sClosure = GetGSLowerClosureAbbr()

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyle.LClosure
            Case 6 'Zipper
                ' Same two-list layout as the front zipper case, with back wording. Keep the two
                ' in step when editing the text.
                InsertStepLabelHTML("Center Placket", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch along the center back seamline from the hem to" &
                    " the marking and back stitch at the marking", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam open." &
                    "  Seam finish must allow the seam to be pressed open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Back Zipper", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back" &
                    " seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the back together" &
                    " along the center back seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the center back seam from the hem to the" &
                    " zipper marking and back stitch at the zipper marking", sBodyText)
                AppendNumberedListItemHTML("Baste the seam line from the" &
                    " zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance to the stitching line" &
                    " at the zipper marking.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish before inserting" &
                    " zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center " &
                    "back seam from the hemline to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select
        ' Image names mirror the front method with "CBSeam" endings. Example: a non-yoked skirt
        ' with style "A" and code 6 gives "CPACBSeam.png" and "ZIPACBSeam.png".
        If udtStyle.LClosure = 6 Then
            If udtStyleText.LStyle = "Yoked" Then
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\CPYoked" _
                    & udtStyleText.LYoke & "CBSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\ZIPYoked" _
                        & udtStyleText.LYoke & "CBSeam.png"
            Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\CP" _
                        & sStyle & "CBSeam.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\ZIP" _
                        & sStyle & "CBSeam.png"
            End If

            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Placket", "Zipper")

        Else
            ' Non-zipper back image, using the sClosure value assigned at the top of this method.
            If udtStyleText.LStyle = "Yoked" Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure _
                             & "Yoked" & udtStyleText.LYoke & "CBSeam.png"
            Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure _
                             & sStyle & "CBSeam.png"
            End If
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Writes the upper "Sew Side Seams" step: instructions chosen by style, closure and
    ''' shirt-sleeve flag, then UpperSideseamPics. After that it may add sleeve finishing steps,
    ''' which the called routines write to sBodyText.
    ''' </summary>
    Friend Sub SewWTDSideSeams(ByRef sBodyText As String)

        giStepCounter += 1

        sStepTitle = "Sew Side Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Unlike the skirt, pant and jumpsuit routines, this call is not limited to small
        ' patterns.
        DollsConstructionNotes("Upper Sideseams", sBodyText)
        ' For a side zipper the ordering note comes before the instructions it refers to.
        If udtStyle.UClosure = 7 Then InsertGSNoteHTML("Make the LEFT sideseam as described and insert the zipper prior to sewing the RIGHT sideseam.", sBodyText)

        Select Case udtStyleText.UStyle
            ' The Dolman/Kimono case and the Raglan/Peasant/Warm Up case emit identical text,
            ' which runs the seam from the hem to the sleeve hem. They are separate cases, so
            ' editing one does not change the other.
            Case "Dolman", "Kimono"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the" &
                    " BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                    " sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Raglan", "Peasant", "Warm Up"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the" &
                " BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                    " sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case Else
                ' With the side zipper, two labelled lists are written: a placket version that
                ' stops the LEFT seam at the marking, and a zipper version that stops at the
                ' zipper marking and bastes above it.
                Select Case udtStyle.UClosure
                    Case 7
                        InsertStepLabelHTML("Sew Placket Seam", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to " &
                            "the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to " &
                            "the back along the LEFT sideseam from the hemline to the marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the sideseams open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                        InsertStepLabelHTML("Sew Zipper Seam", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to " &
                            "the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to " &
                            "the back along the LEFT sideseam from the hemline to the zipper marking.", sBodyText)
                        AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking " &
                            "to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    Case Else
                        ' gbShirtSleeve decides whether the side seam ends at the armhole (False)
                        ' or continues along the sleeve underarm to the sleeve hem (True).
                        Select Case gbShirtSleeve
                            Case False
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the" &
                                    " FRONT to the BACK at sideseams matching marking symbols.", sBodyText)
                                AppendNumberedListItemHTML("Stitch along the seamline from the" &
                                        " hem to the armhole.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)
                            Case True
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to" &
                                    " the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                                    " sleeve hem.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)
                        End Select
                End Select
        End Select

        ' Pictures are placed after all instructions and before any sleeve steps.
        UpperSideseamPics()

        ' Sleeve style 12 with hem shapes 5 to 7 gets only the hem facing. Otherwise cuff and
        ' placket values decide: no cuff gives hem shaping; a cuff or a placket gives the placket;
        ' a cuff also adds cuffs after the placket. Example: cuff 0 with placket 1 gives hem shape
        ' then placket.
        Select Case udtStyle.SleeveStyle
            Case 12
                Select Case udtStyle.SleeveHemShape
                    Case 5, 6, 7
                        SewSleeveHemFacing(sBodyText)
                    Case Else
                        If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                        If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End Select

            Case 11, 13, 16, 100
                If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
            Case Else
                ' For other sleeve styles these steps also need gbShirtSleeve and a positive
                ' sleeve style. Sleeve style 0 never reaches them here.
                If gbShirtSleeve = True And udtStyle.SleeveStyle > 0 Then

                    If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)

                    If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)

                    If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)

                End If
        End Select

    End Sub


    ''' <summary>
    ''' Writes the skirt side-seam step. Lower closure code 7 selects the left-side zipper layout,
    ''' and the image names are built in the SIDE folder.
    ''' </summary>
    Friend Sub SewWTDSkirtSideseams(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Skirt Side Seams"
        sStyle = GetGSSkirtName()

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Notes are added only for small patterns.
        If gbSmallPatterns = True Then DollsConstructionNotes("WTD Skirt Sideseams", sBodyText)

        Select Case udtStyle.LClosure
            Case 7 'Zipper
                ' sClosure is set inside each case and kept in the shared field, so a later
                ' SewWTDSkirtCenterFrontSeam call reads this value.
                sClosure = "ZIP"

                InsertStepLabelHTML("Side Placket", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' The placket list finishes the RIGHT seam completely and stops the LEFT seam at
                ' the marking.
                AppendNumberedListItemHTML("Stitch the RIGHT sideseam along the seamline from the hem to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the marking and back stitch at the marking", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam open.  Seam finish must allow the seam to be pressed open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Side Zipper", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' In the zipper list the RIGHT sideseam is stitched last, after the LEFT seam is
                ' prepared for the zipper.
                AppendNumberedListItemHTML("Mark the location for the zipper on the LEFT " &
                    "sideseam. The zipper length must extend just past the fullest part of the " &
                    "lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the " &
                                    "back along the sideseams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the LEFT sideseam open.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline on the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                sClosure = "NC"

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the" &
                    " back at sideseams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                        " waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select
        ' Side images use the prefix "SP" where the center seams use "CP". Example: non-yoked
        ' style "A" gives "SPASideseams.png" and "ZIPASideseams.png".
        If udtStyle.LClosure = 7 Then
            If udtStyleText.LStyle = "Yoked" Then
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\SPYoked" _
                               & udtStyleText.LYoke & "Sideseams.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\ZIPYoked" _
                                       & udtStyleText.LYoke & "Sideseams.png"
            Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\SP" & sStyle & "Sideseams.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\ZIP" & sStyle & "Sideseams.png"
            End If
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Placket", "Zipper")
        Else
            ' In this branch sClosure is always "NC", set by the Case Else above.
            If udtStyleText.LStyle = "Yoked" Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure _
                                     & "Yoked" & udtStyleText.LYoke & "Sideseams.png"
            Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure _
                                     & sStyle & "Sideseams.png"
            End If
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Writes the pant "Center Seams" step. The front section is skipped for lower closure codes 8
    ''' and 9, the back section is always written, and the images follow the closure code or the
    ''' "Fly Front" closure name.
    ''' </summary>
    Friend Sub SewWTDPantCenterSeams(ByRef sBodyText As String)
        ' These locals hide the module fields of the same names, so whatever
        ' GetGSPantsCFClosureAbbr produces stays inside this method and leaves the shared fields
        ' untouched.
        Dim sFClosure As String = String.Empty
        Dim sBClosure As String = String.Empty
        Dim sPantsCenterStyle As String = modGSFunctions.GetGSPantsCentersStyle()

        modGSFunctions.GetGSPantsCFClosureAbbr(sFClosure, sBClosure)

        giStepCounter += 1

        sStepTitle = "Center Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        ' Codes 8 and 9 skip the whole front section, including its "Sew Center Front Seam" label.
        Select Case udtStyle.LClosure
            Case 8, 9
            Case Else
                InsertStepLabelHTML("Sew Center Front Seam", sBodyText)

                ' The front zipper case adds a second label under the front-seam label, then
                ' writes placket and zipper lists, each with crotch reinforcement.
                Select Case udtStyle.LClosure
                    Case 3 'Zipper
                        InsertStepLabelHTML("Center Placket", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front together at center front seam, stitch along the seamline to the marking.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the marking and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                        InsertStepLabelHTML("Front Zipper", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center front" &
                    " seam. The zipper length must extend just past the fullest part of the lower" &
                    " body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front together at center front seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    Case Else
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                End Select
        End Select

        InsertStepLabelHTML("Sew Center Back Seam", sBodyText)

        ' The back section is written for every closure code; code 6 gives the back placket and
        ' zipper lists.
        Select Case udtStyle.LClosure
            Case 6 'Zipper
                InsertStepLabelHTML("Center Placket", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the backs together at center back seam, stitch along the seamline to the marking.", sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the marking and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Back Zipper", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back" &
                    " seam. The zipper length must extend just past the fullest part of the lower" &
                    " body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the backs together at center back seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' The non-zipper back list has five items, the first two both describing stitching
                ' from crotch point to waistline.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select


        ' The closure name is tested as well as the codes, so a "Fly Front" closure shows only the
        ' back image even if its code is not 8 or 9. This image is the only one in the method that
        ' uses the local sBClosure.
        If udtStyle.LClosure = 8 Or udtStyle.LClosure = 9 Or udtStyleText.LClosure = "Fly Front" Then
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & sBClosure _
                & sPantsCenterStyle & "CB.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Back")
        Else
            ' In the zipper layouts the file prefixes ("NC", "CP", "ZIP") are literals, not the
            ' local closure abbreviations. Example: code 3 gives front zipper, front placket and
            ' back "NC" images for the same center style.
            Select Case udtStyle.LClosure
                Case 6 'Zipper
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NC" _
                        & sPantsCenterStyle & "CF.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\CP" _
                            & sPantsCenterStyle & "CB.png"
                    sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\ZIP" _
                            & sPantsCenterStyle & "CB.png"
                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back Placket", "Back Zipper")

                Case 3 'Zipper
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\ZIP" _
                            & sPantsCenterStyle & "CF.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\CP" _
                            & sPantsCenterStyle & "CF.png"
                    sImageName3 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NC" _
                            & sPantsCenterStyle & "CB.png"
                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front Zipper", "Front Placket", "Back")

                Case Else
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NC" _
                            & sPantsCenterStyle & "CF.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NC" _
                            & sPantsCenterStyle & "CB.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Writes the pant "Sew Sideseams and Inseam" step. Both closure cases follow their side-seam
    ''' text with SewPantInseams, so the inseam instructions always come before this method's
    ''' pictures.
    ''' </summary>
    Friend Sub SewWTDPantSideClosuresSideseams(ByRef sBodyText As String)
        Dim sPantSidesStyle As String = modGSFunctions.GetGSPantsSideseamStyle()

        giStepCounter += 1
        sStepTitle = "Sew Sideseams and Inseam"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        If gbSmallPatterns = True Then DollsConstructionNotes("WTD Pant Sideseams", sBodyText)

        ' Code 7 writes the side placket and side zipper lists. Any other code writes one plain
        ' side-seam list.
        Select Case udtStyle.LClosure
            Case 7
                InsertStepLabelHTML("Side Placket", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch the RIGHT sideseam along the seamline from the hem to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the marking and back stitch at the marking", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam open.  Seam finish must allow the seam to be pressed open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Side Zipper", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the LEFT " &
                    "sideseam. The zipper length must extend just past the fullest part of the " &
                    "lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the " &
                                    "back along the sideseams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the LEFT sideseam open.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline on the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                Call SewPantInseams(sBodyText)

            Case Else
                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the" &
                    " back at sideseams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                        " waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                Call SewPantInseams(sBodyText)
        End Select

        ' Pictures use the same code-7 test. Example: style "A" gives "SPA.png" and "ZIPA.png" for
        ' code 7, otherwise one "NCA.png".
        Select Case udtStyle.LClosure
            Case 7
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\SP" & sPantSidesStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\ZIP" & sPantSidesStyle & ".png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Placket", "Zipper")

            Case Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NC" & sPantSidesStyle & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the jumpsuit "Sew Sideseams and Inseam" step. Each style or closure branch writes a
    ''' side-seam list followed by an inseam list. An optional lining list, the upper side-seam
    ''' pictures and the sleeve finishing steps come afterwards.
    ''' </summary>
    Friend Sub SewWTDJumpsuitSideseams(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Sideseams and Inseam"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        If gbSmallPatterns = True Then DollsConstructionNotes("WTD Pant Sideseams", sBodyText)

        ' Cases are matched in order: "Criss Cross" first, then the kimono group, then the raglan
        ' group, and only then the closure and sleeve tests.
        Select Case udtStyleText.UStyle
            Case "Criss Cross"
                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' With udtStyle.FDarts equal to 100 two extra gathering items appear, one before
                ' and one after the lapping step. Otherwise they are omitted and the following
                ' items renumber.
                If udtStyle.FDarts = 100 Then
                    AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings " &
                        "(small empty circles) on each sideseam.  The first row should be just inside the " &
                        "seam line and the second row should be about " _
                        & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                End If

                AppendNumberedListItemHTML("With RIGHT sides together, lap the right front over the" &
                    " left front and pin the front and back together at the sideseams.", sBodyText)
                If udtStyle.FDarts = 100 Then
                    AppendNumberedListItemHTML("Pull up the basting stitches to gather the front sideseam to" &
                      " match the back sideseams at the armhole and waist. Pin the sideseams together " &
                      "distributing the fullness evenly.", sBodyText)
                End If

                AppendNumberedListItemHTML("Stitch the right and left sideseams from the pants hemline to the" &
                    " armhole.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances and apply any desired seam finish.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Sew Inseam", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                      " the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for" &
                      " the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Dolman", "Kimono"
                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the" &
                    " BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the pants hemline to the" &
                    " sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Sew Inseam", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                      " the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for" &
                      " the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case "Raglan", "Peasant", "Warm Up"
                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the" &
                    " BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the pants hemline to the" &
                    " sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Sew Inseam", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                      " the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for" &
                      " the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                ' For the side zipper the ordering note comes first. udtSetting.ZipperType then
                ' picks how far each side seam is sewn.
                Select Case udtStyle.UClosure
                    Case 7
                        InsertGSNoteHTML("Make the LEFT sideseam as described and insert the zipper prior to sewing the RIGHT sideseam.", sBodyText)

                        Select Case udtSetting.ZipperType
                            ' Exposed type: only the RIGHT sideseam is listed, and the LEFT seam
                            ' receives no stitching step here.
                            Case 2 'Exposed
                                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to " &
                                    "the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)

                                InsertStepLabelHTML("Sew Inseam", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                                      " the inseams matching the crotch seams.", sBodyText)
                                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for" &
                                      " the other pant leg.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)

                            ' Type 3: the RIGHT seam is stitched and the whole LEFT seam is basted
                            ' from pants hemline to armhole.
                            Case 3 'Concealed Exposed
                                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to" &
                                    " the back along the RIGHT sideseam from the pants hemline to the armhole.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, BASTE the front to" &
                                    " the back along the LEFT sideseam from the pants hemline to the " _
                                    & "armhole.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)

                                InsertStepLabelHTML("Sew Inseam", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                                      " the inseams matching the crotch seams.", sBodyText)
                                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline" &
                                    " and repeat for the other pant leg.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seam" &
                                    " flat.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)

                            ' Other zipper types stitch the LEFT seam up to the zipper marking and
                            ' baste it above.
                            Case Else
                                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to " &
                                    "the back along the RIGHT sideseam from the pants hemline to" _
                               & " the armhole.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to " &
                                    "the back along the LEFT sideseam from the pants hemline to the zipper" _
                              & " marking.", sBodyText)
                                AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking " &
                                    "to the armhole.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)

                                InsertStepLabelHTML("Sew Inseam", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                                      " the inseams matching the crotch seams.", sBodyText)
                                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for" &
                                      " the other pant leg.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)
                        End Select
                    Case Else
                        ' As in SewWTDSideSeams, gbShirtSleeve decides between ending at the
                        ' armhole and running on to the sleeve hem.
                        Select Case gbShirtSleeve
                            Case False
                                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the" &
                                    " FRONT to the BACK at sideseams matching marking symbols.", sBodyText)
                                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                                        " armhole.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)

                                InsertStepLabelHTML("Sew Inseam", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                                      " the inseams matching the crotch seams.", sBodyText)
                                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for" &
                                      " the other pant leg.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)
                            Case True
                                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to" &
                                    " the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                                    " sleeve hem.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)

                                InsertStepLabelHTML("Sew Inseam", sBodyText)

                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along" &
                                      " the inseams matching the crotch seams.", sBodyText)
                                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for" &
                                      " the other pant leg.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                                EndNumberedListRowHTML(sBodyText)
                        End Select
                End Select
        End Select

        ' Lining value 2 adds a lining side-seam list after the main instructions, whatever the
        ' style or closure.
        If udtStyle.Lining = 2 Then
            InsertStepLabelHTML("Stitch Lining Sideseams", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the side zipper on the front and back" &
                " LEFT sideseam of the lining.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK " &
                "lining at sideseams matching marking symbols and hiplines.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the" &
                " zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press under the raw edges from the zipper marking to" &
                " the armhole.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seamline from the hem to the" &
                " armhole on the RIGHT sideseam.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the sideseams.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

        End If

        ' Pictures follow all written instructions, including the lining list.
        UpperSideseamPics()

        ' Same sleeve dispatch as SewWTDSideSeams, except the Case Else here tests only
        ' gbShirtSleeve. A jumpsuit with sleeve style 0 and the shirt-sleeve flag set still gets
        ' the hem, placket or cuff steps.
        Select Case udtStyle.SleeveStyle
            Case 12
                Select Case udtStyle.SleeveHemShape
                    Case 5, 6, 7
                        SewSleeveHemFacing(sBodyText)
                    Case Else
                        If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                        If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End Select

            Case 11, 13, 16, 100
                If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)

            Case Else
                If gbShirtSleeve = True Then
                    If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)

                    If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)

                    If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes the "Sew Placket" step: clip, press and clean-finish instructions, then one closure
    ''' image chosen from the garment type and closure codes.
    ''' </summary>
    Friend Sub WTDCleanFinishCenterPlacket(ByRef sBodyText As String)
        Dim sFrontPlacketStyle As String

        ' Placket style comes from the upper style name with spaces removed. Example: "Tie Top"
        ' gives "TieTop" and the image "CPTieTop.png". "Bib Top" maps to "Straight" and unlisted
        ' styles to "Classic". The value is used only in the final image branch.
        Select Case udtStyleText.UStyle
            Case "Bandeau", "Dolman", "Halter", "Raglan", "Strapless", "Strapped", "Sundress", "Tie Top"
                sFrontPlacketStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
            Case "Bib Top"
                sFrontPlacketStyle = "Straight"
            Case Else
                sFrontPlacketStyle = "Classic"
        End Select

        giStepCounter += 1

        sStepTitle = "Sew Placket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A "Petticoat" lower style names the LEFT sideseam. Any other style uses generic seam
        ' wording.
        Select Case udtStyleText.LStyle
            Case "Petticoat"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance on the LEFT sideseam just to" &
                    " the stitching at the marking.", sBodyText)
                AppendNumberedListItemHTML("Press the seam open.", sBodyText)
                AppendNumberedListItemHTML("Clean finish both sides of the the LEFT sideseam above" &
                    " the marking.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance just to" &
                    " the stitching at the marking.", sBodyText)
                AppendNumberedListItemHTML("Press the seam open.", sBodyText)
                AppendNumberedListItemHTML("Clean finish both sides of the the seam" &
                    " above the marking.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' Garment type 8 always uses "CPSkirt.png". Type 6 uses "SPPants.png" for lower closure 7
        ' and "CPPants.png" otherwise. Any other type uses "CPSkirt.png" when the upper closure is
        ' 7, else the placket style image.
        Select Case giGarmentType
            Case 8
                sImageName = udtImagePath.GuideSheets & "CLOSURES\CPSkirt.png"
            Case 6
                Select Case udtStyle.LClosure
                    Case 7
                        sImageName = udtImagePath.GuideSheets & "CLOSURES\SPPants.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "CLOSURES\CPPants.png"
                End Select
            Case Else
                If udtStyle.UClosure = 7 Then
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\CPSkirt.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\CP" & sFrontPlacketStyle & ".png"
                End If
        End Select

        ' Exactly one image is placed, without a caption.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
