''' <summary>
''' Builds the HTML body for toddler guide-sheet sewing steps covering center, side, princess or
''' gore, and sleeve seams. Each step is appended to a caller-owned string passed ByRef. A step
''' advances the global step counter, emits an image divider and a title, then opens a numbered-list
''' row, appends instruction items and closes the row. Most steps end by building a guide-sheet
''' image path and placing the picture. The wording and the image are chosen from the current style
''' settings (udtStyle, udtStyleText, udtSetting) and a few global flags. The module-level strings
''' carry the current title and image paths between these calls, and each step overwrites them.
''' </summary>
Module modGSToddlers
    ''' <summary>
    ''' Holds the path for steps that show a single picture. Each such step rebuilds it just before
    ''' calling PlaceImageWithCaptionAboveHTML.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Hold the front and back paths for two-picture steps, which are placed with the captions
    ''' "Front" and "Back".
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Holds the title of the current step. A step only overwrites it, so a step that sets no title
    ''' reuses the text left by the last step that did.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Holds the lower-closure abbreviation from GetGSLowerClosureAbbr, which is the file-name
    ''' prefix of the skirt center-seam images.
    ''' </summary>
    Private sClosure As String
    ''' <summary>
    ''' Holds the style word used in skirt image names. Three methods declare a local of the same
    ''' name that hides this field, so only the skirt methods write it.
    ''' </summary>
    Private sStyle As String
    ''' <summary>
    ''' This column span goes to every CreateNumberedListRowHTML call in the module, so all
    ''' instruction rows share one width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Appends the center-front-seam step. Skirts are handed to SewSkirtCenterFrontSeam, which does
    ''' its own counting and titling. For other garments, the zipper setting decides between basting
    ''' the whole seam and stitching up to a zipper mark, and the same choice names the image
    ''' folder.
    ''' </summary>
    Friend Sub SewToddlerCenterFrontSeam(ByRef sBodyText As String)
        ' GetToddlerCenterSeams receives these three by reference and supplies the path segments
        ' for the image at the end.
        Dim sGarmentType As String = ""
        Dim sSizeType As String = ""
        Dim sClassicType As String = ""
        Dim sConstruction As String
        ' Exiting right after the skirt delegate stops the step counter from being advanced twice
        ' for one step.
        If udtStyleText.UStyle = "Skirt" Then
            SewSkirtCenterFrontSeam(sBodyText)
            Exit Sub
        End If
        ' This must run before the image path is assembled, because that path is built only from
        ' these three values and sConstruction.
        GetToddlerCenterSeams(sGarmentType, sSizeType, sClassicType)
        ' The counter is advanced before the divider and title are written, so each step uses up
        ' exactly one count.
        giStepCounter += 1
        sStepTitle = "Center Front Seam"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' A separating zipper runs the full length, so the whole seam is basted. Every other
        ' ZipperTypes value falls to Case Else and gets the stitch-to-mark-then-baste wording.
        Select Case udtSetting.ZipperType
            Case ZipperTypes.SeparatingFB0
                ' "SEP" and "ZIP" are each used twice in the image path: once as a folder name and
                ' once as the file-name prefix.
                sConstruction = "SEP"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, BASTE the center front seam from the hemline to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.  Seam finishes must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case Else
                sConstruction = "ZIP"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.  Seam finishes must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' For example, with sConstruction set to "ZIP", the path is GuideSheets & "SEAMS\CENTERS\"
        ' & classic & "\" & size & "\UNFITTED\ZIP\ZIP" & garment & "CF.png".
        sImageName = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sClassicType & "\" & sSizeType & "\UNFITTED\" & sConstruction & "\" & sConstruction & sGarmentType & "CF.png"
        ' The image call is not passed sBodyText, and the caption is left empty.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Mirrors SewToddlerCenterFrontSeam for the back seam, with the same skirt hand-off,
    ''' zipper-type split and path layout. Only the wording and the "CB.png" suffix differ, so a
    ''' change to one method usually belongs in both.
    ''' </summary>
    Friend Sub SewToddlerCenterBackSeam(ByRef sBodyText As String)
        Dim sGarmentType As String = ""
        Dim sSizeType As String = ""
        Dim sClassicType As String = ""
        Dim sConstruction As String
        ' Skirts go to SewSkirtCenterBackSeam, which emits its own titled step. The early exit
        ' avoids a second count.
        If udtStyleText.UStyle = "Skirt" Then
            SewSkirtCenterBackSeam(sBodyText)
            Exit Sub
        End If

        GetToddlerCenterSeams(sGarmentType, sSizeType, sClassicType)
        giStepCounter += 1
        sStepTitle = "Center Back Seam"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Uses the same split as the front: a separating zipper bastes the full seam, and any
        ' other zipper type is stitched to the mark and then basted.
        Select Case udtSetting.ZipperType
            Case ZipperTypes.SeparatingFB0
                sConstruction = "SEP"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, BASTE the center back seam from the hemline to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.  Seam finishes must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                sConstruction = "ZIP"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.  Seam finishes must allow the seam to be pressed open.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' This differs from the front image only by the "CB.png" suffix. sConstruction again
        ' supplies both the folder and the prefix.
        sImageName = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sClassicType & "\" & sSizeType & "\UNFITTED\" & sConstruction & "\" & sConstruction & sGarmentType & "CB.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub


    ''' <summary>
    ''' Appends one combined step for the center front and center back seams, sewn from the crotch
    ''' point upward, with the opening chosen from the upper closure. Unlike the single-seam
    ''' methods, this one has no skirt check.
    ''' </summary>
    Friend Sub SewToddlerCenterSeams(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Center Seams"
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)


        ' For small patterns, the doll construction notes come before the numbered instructions.
        If gbSmallPatterns Then DollsConstructionNotes("Center Seams", sBodyText)


        ' The closure decides which center seam is left open. FB0 zips the front, BB0 zips the
        ' back, and Butt and BBB stop the front or back seam at a button placket. Any other
        ' closure sews both seams closed. Each branch then sews the opposite seam from crotch
        ' point to neckline.
        Select Case udtStyle.UClosure
            Case GSClosures.GSClosFB0
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case GSClosures.GSClosBB0
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case GSClosures.GSClosButt
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT together at the center front seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the bottom of the button placket.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case GSClosures.GSClosBBB
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the BACK together at the center back seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the bottom of the button placket.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the center front seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select


        ' This local hides the module-level sStyle, so this method leaves the field untouched.
        Dim sStyle As String
        ' Only "Playsuit" selects the "Straight" pictures; every other upper style uses "Classic".
        Select Case udtStyleText.UStyle
            Case "Playsuit"
                sStyle = "Straight"
            Case Else
                sStyle = "Classic"
        End Select
        ' Repeats the closure split above so each picture matches its instructions. A zipped seam
        ' gets a ZIP image, a button-placket seam gets an SNG image, and a closed seam gets an NC
        ' image. For example, BB0 on a Playsuit gives a front of "NC\NCStraightCF.png" and a back
        ' of "ZIP\ZIPStraightCB.png".
        Select Case udtStyle.UClosure
            Case GSClosures.GSClosFB0
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\ZIP\ZIP" & sStyle & "CF.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\NC\NC" & sStyle & "CB.png"
            Case GSClosures.GSClosBB0
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\NC\NC" & sStyle & "CF.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\ZIP\ZIP" & sStyle & "CB.png"
            Case GSClosures.GSClosButt
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\SNG\SNG" & sStyle & "CF.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\NC\NC" & sStyle & "CB.png"
            Case GSClosures.GSClosBBB
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\NC\NC" & sStyle & "CF.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\SNG\SNG" & sStyle & "CB.png"
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\NC\NC" & sStyle & "CF.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\JUMPSUIT\NOWAISTLINE\UNFITTED\NC\NC" & sStyle & "CB.png"
        End Select
        ' The two pictures are captioned "Front" then "Back", so sImageName1 must always be the CF
        ' image and sImageName2 the CB image.
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
    End Sub

    ''' <summary>
    ''' Appends the pant center-seam step, with seams ending at the waistline. LWaist is tested
    ''' first: a zipper is placed only when it is GSLWaistNotApply, and otherwise both seams are
    ''' sewn closed.
    ''' </summary>
    Friend Sub SewToddlerPantCenterSeams(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Center Seams"

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)


        If gbSmallPatterns Then DollsConstructionNotes("Center Seams", sBodyText)

        Select Case udtStyle.LWaist
            Case GSLwaists.GSLWaistNotApply
                ' In the no-waist branch a zipper is always placed. FB0 puts it in the front seam,
                ' and every other closure value, button closures included, falls to the back-seam
                ' zipper wording.
                Select Case udtStyle.UClosure
                    Case GSClosures.GSClosFB0
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the fronts together at center front seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    Case Else
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the backs together at center back seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                End Select
            ' Any LWaist value other than GSLWaistNotApply sews both seams from crotch point to
            ' waistline with no opening.
            Case Else
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the center front seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Reinforce stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' Mirrors the branch structure above so the picture pair matches the text. For example,
        ' GSLWaistNotApply with a BB0 closure gives NCClassicCF.png for the front and
        ' ZIPClassicCB.png for the back. Any other waist value gives the NCCasing pair.
        Select Case udtStyle.LWaist
            Case GSLwaists.GSLWaistNotApply
                Select Case udtStyle.UClosure
                    Case GSClosures.GSClosFB0
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\ZIPClassicCF.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCClassicCB.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    Case Else
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCClassicCF.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\ZIPClassicCB.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                End Select
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCCasingCF.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\NCCasingCB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        End Select
    End Sub

    ''' <summary>
    ''' Appends the skirt side-seam step and picks its picture from the lower style.
    ''' </summary>
    Friend Sub SewToddlerSkirtSideseams(ByRef sBodyText As String)
        ' Writes the module field sStyle, which the final Else image branch below reads.
        sStyle = GetGSSkirtName()
        giStepCounter += 1
        sStepTitle = "Sew Skirt Sideseams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The doll notes use the key "WTD Skirt Sideseams", which differs from the key used for
        ' the center-seam notes.
        If gbSmallPatterns Then DollsConstructionNotes("WTD Skirt Sideseams", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin front and back at sideseams matching marking symbols and hiplines.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press sideseams.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The order of tests matters. A yoked skirt wins even when giGarmentType is 100, and the
        ' skirt name is used only when neither test matches. For example, "Yoked" builds "NCYoked"
        ' & udtStyleText.LYoke & "Sideseams.png".
        If udtStyleText.LStyle = "Yoked" Then
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\NCYoked" & udtStyleText.LYoke & "Sideseams.png"
        ElseIf giGarmentType = 100 Then     ' Casing
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\NCCasingSideseams.png"
        Else
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\NC" & sStyle & "Sideseams.png"
        End If

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Appends the side-seam step for one-piece styles; depending on the style it also covers the
    ''' inseam, shoulder or crotch seams. It then places the style's picture and, for sleeved cases,
    ''' chains into the sleeve hem, placket and cuff steps.
    ''' </summary>
    Friend Sub SewToddlerJumpsuitSideseams(ByRef sBodyText As String)

        ' This local flag is always True, so each "Case gbSleeveLength" below matches when
        ' gbShirtSleeve is True. It is a local variable, not a global.
        Dim gbSleeveLength As Boolean = True

        giStepCounter += 1

        ' Only five upper styles set a title here. For any other style, sStepTitle keeps the text
        ' written by an earlier step.
        Select Case udtStyleText.UStyle
            Case "Jumpsuit", "Sleeper", "Playsuit"
                sStepTitle = "Sew Sideseams and Inseam"
            Case "Crawler"
                sStepTitle = "Sew Shoulder and Sideseams"
            Case "Leotard"
                sStepTitle = "Sew Shoulder, Side, and Crotch Seams"
        End Select
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        ' All these one-piece styles share the pant side-seam doll notes.
        If gbSmallPatterns Then DollsConstructionNotes("WTD Pant Sideseams", sBodyText)

        Select Case udtStyleText.UStyle
            Case "Crawler"

                ' With a shirt sleeve, the side and underarm seams run as one line from the leg
                ' opening to the sleeve hem. Without one, the shoulders are sewn first and the
                ' side seam stops at the armhole.
                Select Case gbShirtSleeve
                    Case gbSleeveLength
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the leg opening to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    Case Else
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seams.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch along the sideseams along the seamline from the leg opening to armhole.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press shoulder seams and sideseams.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                End Select
            ' The leotard wording does not depend on gbShirtSleeve, although its sleeve steps
            ' below do.
            Case "Leotard"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seams.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the sideseams along the seamline from the leg opening to armhole.", sBodyText)
                AppendNumberedListItemHTML("Stitch leotard crotch seam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press shoulder seams and sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            ' Sleeper and Playsuit emit identical text: a labelled side-seam row followed by a
            ' labelled inseam row.
            Case "Sleeper"
                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the pants hemline to the sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Sew Inseam", sBodyText)


                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case "Playsuit"
                InsertStepLabelHTML("Sew Sideseams", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the pants hemline to the sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertStepLabelHTML("Sew Inseam", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case "Jumpsuit"

                ' Case False and the True case together cover both values. Only the end point of
                ' the side seam changes, armhole versus sleeve hem, and the inseam row is the same
                ' in both.
                Select Case gbShirtSleeve
                    Case False
                        InsertStepLabelHTML("Sew Sideseams", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                        InsertStepLabelHTML("Sew Inseam", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                        AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    Case gbSleeveLength

                        InsertStepLabelHTML("Sew Sideseams", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                        InsertStepLabelHTML("Sew Inseam", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                        AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                End Select

        End Select

        ' The sleeve routines take sBodyText and run after this step's picture, so their steps
        ' follow this one. Hem shaping runs when SleeveCuff equals GSSleeveCuffNot. The placket
        ' runs when SleeveCuff or SleevePlacket is above zero, and cuffs run when SleeveCuff is
        ' above zero. The placket is always emitted before the cuffs.
        Select Case udtStyleText.UStyle
            Case "Leotard"
                sImageName = udtImagePath.GuideSheets & "LEOTARDS\SIDE\SIDEClassic.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                ' Leotard sleeve steps are added only when gbShirtSleeve is True.
                If gbShirtSleeve Then
                    If udtStyle.SleeveCuff = GSSleeveCuffs.GSSleeveCuffNot Then SewSleeveHemShape(sBodyText)
                    If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                    If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End If
            ' Sleeper runs the sleeve checks without testing gbShirtSleeve.
            Case "Sleeper"
                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\JUMPSUIT\NOWAISTLINE\UNFITTED\NCRaglan.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                If udtStyle.SleeveCuff = GSSleeveCuffs.GSSleeveCuffNot Then SewSleeveHemShape(sBodyText)
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
            Case "Jumpsuit"
                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\JUMPSUIT\NOWAISTLINE\UNFITTED\NCClassic.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                ' Only the True case acts, so a jumpsuit without a shirt sleeve gets no sleeve
                ' steps.
                Select Case gbShirtSleeve
                    Case True
                        If udtStyle.SleeveCuff = GSSleeveCuffs.GSSleeveCuffNot Then SewSleeveHemShape(sBodyText)
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then SewSleevePlacket(sBodyText)
                        If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End Select
            ' Crawler and Playsuit place only their picture and add no sleeve steps.
            Case "Crawler"
                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\JUMPSUIT\NOWAISTLINE\UNFITTED\NCInfantCrawler.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Playsuit"
                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\JUMPSUIT\NOWAISTLINE\UNFITTED\NCSundressStraight.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End Select
    End Sub


    ''' <summary>
    ''' Appends the skirt center-front step and is reached only through SewToddlerCenterFrontSeam.
    ''' It is driven by the lower closure (LClosure), not the upper closure.
    ''' </summary>
    Private Sub SewSkirtCenterFrontSeam(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Center Front Seam"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A flared hemline sweep selects the "Flared" pictures; any other sweep falls back to
        ' "Classic".
        If udtStyle.HemlineSweep = GSHemlineMeas.GSFlare Then
            sStyle = "Flared"
        Else
            sStyle = "Classic"
        End If
        ' Sets the module field sClosure, which the image path below reads together with sStyle.
        sClosure = GetGSLowerClosureAbbr()
        ' Only FB0 puts the zipper in the front seam; with any other closure the front seam is
        ' sewn closed from hem to waistline.
        Select Case udtStyle.LClosure
            Case GSClosures.GSClosFB0
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the hemline to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' Yoked skirts ignore sStyle and use the yoke text instead. For example, the path is
        ' sClosure & "Yoked" & udtStyleText.LYoke & "CFSeam.png" under
        ' SEAMS\LOWER\SKIRTS\CENTERS\.
        If udtStyleText.LStyle = "Yoked" Then
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & "Yoked" & udtStyleText.LYoke & "CFSeam.png"
        Else
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & sStyle & "CFSeam.png"
        End If
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub


    ''' <summary>
    ''' Appends the skirt center-back step and is reached through SewToddlerCenterBackSeam. It
    ''' computes style and closure before the divider and title, whereas the front version computes
    ''' them after.
    ''' </summary>
    Private Sub SewSkirtCenterBackSeam(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Center Back Seam"

        If udtStyle.HemlineSweep = GSHemlineMeas.GSFlare Then
            sStyle = "Flared"
        Else
            sStyle = "Classic"
        End If
        sClosure = GetGSLowerClosureAbbr()
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Only BB0 leaves the back seam open for a zipper; every other closure, FB0 included, sews
        ' it closed.
        Select Case udtStyle.LClosure
            Case GSClosures.GSClosBB0
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' Follows the same yoke-first rule as the front seam, but ends in "CBSeam.png".
        If udtStyleText.LStyle = "Yoked" Then
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & "Yoked" & udtStyleText.LYoke & "CBSeam.png"

        Else
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & sStyle & "CBSeam.png"

        End If
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Appends the vertical skirt seam step: princess seams when the lower style is "Panel", and
    ''' gore seams for every other lower style. The divider is emitted before the branch, so both
    ''' cases share it.
    ''' </summary>
    Friend Sub SewToddlerPrincessSeams(ByRef sBodyText As String)

        giStepCounter += 1
        InsertImageDivider()
        If udtStyleText.LStyle = "Panel" Then
            sStepTitle = "Sew Panel Seams"
            InsertStepTitleHTML(sStepTitle, sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes.", sBodyText)
            AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            ' The image path is fixed and does not depend on closure, size or any style field.
            sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\Panel.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else

            sStepTitle = "Sew Gored Skirt Seams"
            InsertStepTitleHTML(sStepTitle, sBodyText)


            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the gore seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side back along the gore seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the gore seams flat.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            ' The gored branch also uses a fixed image path, whatever the number of gores in the
            ' pattern.
            sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\WaistUnfittedGores8.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End If
    End Sub

    ''' <summary>
    ''' Appends the sleeve-setting step, titled from the sleeve style text. It then passes the style
    ''' to ShirtSleevePics and chains into SewShirtSleeveSideSeams, so another step always follows
    ''' this one.
    ''' </summary>
    Friend Sub SewToddlerShirtSleeveSeam(ByRef sBodyText As String)

        Dim sStyle As String

        ' This local hides the module-level sStyle, and its value is passed only to
        ' ShirtSleevePics.
        sStyle = GetGSShirtSleeveStyle()

        giStepCounter += 1
        ' The title is the sleeve style text followed by " Sleeve"; for example, "Raglan" gives
        ' "Raglan Sleeve".
        sStepTitle = udtStyleText.SleeveStyle & " Sleeve"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open out the shoulder seams, and with RIGHT sides together, stitch the sleeve to the garment front and back armhole matching the marking symbols and shoulder notch.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams toward sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' No PlaceImage call is made in this method. ShirtSleevePics receives the style before
        ' SewShirtSleeveSideSeams appends the next step.
        ShirtSleevePics(sStyle)
        SewShirtSleeveSideSeams(sBodyText)
    End Sub


    ''' <summary>
    ''' Appends the side-and-underarm seam step for shirt-sleeve garments. The instruction text is
    ''' chosen from the combined style string returned by GetGSStyleForShirtSleeve, while the
    ''' picture is chosen from UStyle, so the two choices read different sources.
    ''' </summary>
    Friend Sub SewToddlerShirtSleeveSideSeams(ByRef sBodyText As String)

        Dim sStyle As String
        Dim sFullStyle As String

        sStyle = GetGSStyleForShirtSleeve()
        ' Holds only the guide-sheet root; the non-leotard picture sits directly in it, with no
        ' subfolder.
        sFullStyle = udtImagePath.GuideSheets

        giStepCounter += 1
        sStepTitle = "Sew Side and Underarm Seams"

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A single list row is built. The opening pin item is the same in every case, the middle
        ' items depend on sStyle, and two closing items are appended after the Select for all
        ' cases.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case sStyle
            ' Jumpsuit styles add the inseam, and Leotard adds the crotch seam. Any other style
            ' stitches only from the bodice hem to the sleeve hem.
            Case "JumpsuitClassic", "JumpsuitOversized"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at side/sleeve underarm seams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the pant hem to the sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Stitch the front to the back along the pant inseams.", sBodyText)
            Case "Leotard"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at side/sleeve underarm seams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the leg opening to the sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Stitch the crotch seam.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at side/sleeve underarm seams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the bodice hem to the sleeve hem.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
        AppendNumberedListItemHTML("Press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        Select Case udtStyleText.UStyle
            Case "Leotard"
                sImageName = udtImagePath.GuideSheets & "LEOTARDS\SIDE\ClassicSideUnderarm.png"
            Case Else
                ' For example, sStyle "JumpsuitClassic" builds GuideSheets &
                ' "NCJumpsuitClassicSideUnderarmSeams.png".
                sImageName = sFullStyle & "NC" & sStyle & "SideUnderarmSeams.png"
        End Select


        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub


End Module
