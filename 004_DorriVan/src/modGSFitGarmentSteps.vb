''' <summary>
''' Builds the guide-sheet instructions for sewing a fitting garment, one step per procedure: darts,
''' side and shoulder seams, center seams with a zipper or casing, waistband, elastic waist, set-in
''' sleeves, and sleeves sewn flat. Each procedure raises the shared step counter, writes a divider
''' and title, opens a numbered list row, appends fixed instruction items to the ByRef body text,
''' closes the row, and then places one or more pictures. The pictures are chosen from the garment
''' style text, the global program flag and a few style values. Image paths join the guide-sheet
''' root with a subfolder and file name. The helpers that place pictures and dividers take no body
''' text argument, so those helpers decide where their output goes. The module fields are scratch
''' values that every procedure assigns before it reads them.
''' </summary>
Module modGSFitGarmentSteps

    ''' <summary>
    ''' Scratch title that every step reassigns before passing it to InsertStepTitleHTML; it carries
    ''' nothing from one step to the next.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Path of a single picture. Most steps assign it inside a style branch and place it right
    ''' away, but SewFitGarmentSeams and SewFitGarmentsShirtSleeves assign it in branches and place
    ''' it once after the Select.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' First picture of a side-by-side pair passed to PlaceImagesTwoWithCaptionHTML. Both strapless
    ''' dart pairs reuse it, and the shirt-sleeve step uses it for the shoulder picture.
    ''' </summary>
    Private sImageName1 As String
    ''' <summary>
    ''' Second picture of a side-by-side pair; the shirt-sleeve step always sets it to the same
    ''' sleeve seam picture, whatever the style.
    ''' </summary>
    Private sImageName2 As String
    ''' <summary>
    ''' Column span passed to every CreateNumberedListRowHTML call, so every instruction row in
    ''' these steps spans 3 columns.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Adds the dart step. The five pressing and stitching items are the same for every style, and
    ''' only the picture depends on the style; a style that matches no Case gets the list but no
    ''' picture.
    ''' </summary>
    Friend Sub SewFitGarmentDarts(ByRef sBodyText As String)

        ' The shared step counter is raised before anything is written for the step, and each
        ' procedure here raises it once itself.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Darts"

        ' The divider comes before the title, and this call takes no body text argument.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The list row must be opened before items are appended and closed with
        ' EndNumberedListRowHTML before pictures are placed; every step in the module passes True
        ' here.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Sew all front and back darts at the same time unless otherwise instructed.", sBodyText)
        AppendNumberedListItemHTML("Always stitch darts from the wide end to the point.", sBodyText)
        AppendNumberedListItemHTML("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
        AppendNumberedListItemHTML("Vertical darts are pressed toward the center front or center back of the garment.", sBodyText)
        AppendNumberedListItemHTML("Horizontal darts are pressed downward.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The style text is compared with literal strings, so a style name spelled any other way
        ' falls through without a picture.
        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                ' GuideSheets is joined directly to a relative subfolder with no leading
                ' separator, so the root must already end in a separator for the path to resolve.
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SheathDarts.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "Fitting Top"
                ' For a top, the program flag decides. Flag 2 always shows the shirt darts, flags
                ' 4 and 5 show a side dart only when there are front darts, and any other flag
                ' shows the sheath darts only when there are front darts. For example, flag 5 with
                ' FDarts 0 places no picture.
                Select Case udtGlobal.ProgramFlag
                    Case 2
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\ShirtDarts.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case 4, 5
                        If udtStyle.FDarts > 0 Then
                            sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SideDart.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        End If
                    Case Else
                        If udtStyle.FDarts > 0 Then
                            sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SheathDarts.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        End If
                End Select

            Case "Fitting Shirt"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\ShirtDarts.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            ' Strapless dresses get two side-by-side pairs, front then back. The second pair
            ' reuses the same two fields, so the first placement call must run before they are
            ' reassigned.
            Case "Strapless Fitting Dress"
                sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\ReinforceStraplessPrincess.png"
                sImageName2 = udtImagePath.GuideSheets & "FITGARMENTS\StraplessDressDarts.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\ReinforceBStraplessPrincess.png"
                sImageName2 = udtImagePath.GuideSheets & "FITGARMENTS\BStraplessPrincess.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
            Case "Fitting Pants"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\PantDarts.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "Fitting Skirt"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\SkirtDarts.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select

    End Sub

    ''' <summary>
    ''' Adds the side and shoulder seam step. Each listed style opens and closes its own list with
    ''' its own items and chooses a picture path, and a single placement call after the Select shows
    ''' that picture.
    ''' </summary>
    Friend Sub SewFitGarmentSeams(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Fit Garment Seams"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyleText.UStyle

            ' Tops, shirts and dresses share the same three items; this is the only group in this
            ' step that stitches shoulder seams.
            Case "Fitting Top", "Fitting Shirt", "Fitting Dress"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the armhole matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Press seams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                ' Flags 2 and 3 pick the unfitted picture, flags 4 and 5 the fitted one, and any
                ' other flag the sheath one; for example, a Fitting Dress under flag 1 gets
                ' SheathSeams.png.
                Select Case udtGlobal.ProgramFlag
                    Case 2, 3
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "UnfittedTopSeams.png"
                    Case 4, 5
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "FittedTopSeams.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "SheathSeams.png"
                End Select

            ' Strapless dresses have no shoulder seam, so the list covers only the sideseams.
            Case "Strapless Fitting Dress"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the armhole matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the armhole.", sBodyText)
                AppendNumberedListItemHTML("Press seams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "StraplessDressSeams.png"

            Case "Fitting Skirt"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the waistline matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Press seams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                ' Flags 4 and 5 show the casing version of the skirt sideseam, and every other
                ' flag shows the plain one.
                Select Case udtGlobal.ProgramFlag
                    Case 4, 5
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "SkirtCasingSs.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "SkirtSideseams.png"
                End Select

            ' Pants add inseam items after the sideseam, and the crotch is clipped before the
            ' seams are pressed.
            Case "Fitting Pants"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the waistline matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Clip the crotch curves and press seams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                ' Pants need two tests. Under flags 4 and 5, WaistFit 1 keeps the plain sideseam
                ' picture and any other WaistFit shows the casing picture, while every other flag
                ' uses the plain picture. For example, flag 4 with WaistFit 2 gives
                ' PantsCasingSs.png.
                Select Case udtGlobal.ProgramFlag
                    Case 4, 5
                        Select Case udtStyle.WaistFit
                            Case 1
                                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "PantSideseams.png"
                            Case Else
                                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "PantsCasingSs.png"
                        End Select
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "PantSideseams.png"
                End Select

            ' Leotard sideseams start at the leg opening, and a crotch seam item is added.
            Case "Fitting Leotard"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at sideseams from the leg opening to the armhole matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the crotch seam.", sBodyText)
                AppendNumberedListItemHTML("Press seams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "LeotardSeams.png"

        End Select

        ' This one placement serves every branch above, which is why each branch only assigns
        ' sImageName.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Adds the center seam step, which is mostly a zipper opening. Unlike the seam step, each
    ''' branch places its own picture, so a branch that writes nothing leaves the step with only a
    ''' divider and a title.
    ''' </summary>
    Friend Sub SewFitGarmentCenterSeams(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Center Seams"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyleText.UStyle

            Case "Fitting Dress"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "SheathCBZipper.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Strapless Fitting Dress"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "StraplessCBZipper.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            ' Tops and shirts split by flag. Flag 3 puts the zipper in the center front, flag 2 in
            ' the center back with the unfitted picture, and flags 4 and 5 in the center back with
            ' the fitted picture; any other flag adds nothing after the title.
            Case "Fitting Top", "Fitting Shirt"
                Select Case udtGlobal.ProgramFlag
                    Case 3
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "UnfittedTopCFZipper.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case 2
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "UnfittedTopCBZipper.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case 4, 5
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the neckline.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "FittedTopCBZipper.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End Select

            ' These are the same three items as the dress, except that the basting runs to the
            ' waistline instead of the neckline.
            Case "Fitting Skirt"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "SkirtCBZipper.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            ' Pants: flag 3 uses a front zipper. Flags 4 and 5 use a front zipper only when LWaist
            ' is 1, and otherwise stitch the front seam closed to the waistline and show the
            ' casing picture. Every other flag uses a back zipper. For example, flag 5 with LWaist
            ' 0 gives PantsCFCasing.png.
            Case "Fitting Pants"
                Select Case udtGlobal.ProgramFlag
                    Case 3
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the front back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Press the front back seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "PantsCFZipper.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case 4, 5
                        ' LWaist is compared only with 1, so any other value, including 0, takes
                        ' the casing path.
                        If udtStyle.LWaist = 1 Then
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Mark the location for the zipper on the front back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                            AppendNumberedListItemHTML("Press the front back seam open.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "PantsCFZipper.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Else
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the waistline.", sBodyText)
                            AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                            AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "PantsCFCasing.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        End If
                    Case Else
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the crotch point to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "PantsCBZipper.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End Select

            ' For the leotard, the basting starts at the inseam rather than at a hemline or a
            ' crotch point.
            Case "Fitting Leotard"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the inseam to the zipper marking and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "LeotardCBZipper.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select
    End Sub

    ''' <summary>
    ''' Adds the waistband step, with fixed items and one picture; nothing here depends on the style
    ''' or the flag.
    ''' </summary>
    Friend Sub SewFitGarmentWaistband(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Waistband"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The items run in sewing order: the short ends are stitched, the band is turned and
        ' pressed, then it is attached and pressed again.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the waistband in half lengthwise and stitch the short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, turn the waistband right side out and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch or baste the waistband along the waistline seam.", sBodyText)
        AppendNumberedListItemHTML("Press the waistband up and the seams down.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "FitGarmentWaistband.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Adds the elastic casing step; its six items and its picture are the same for every style.
    ''' </summary>
    Friend Sub SewFitGarmentElasticWaist(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Elastic Waist"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Turn under seam allowance along top edge of casing and press.", sBodyText)
        AppendNumberedListItemHTML("Turn under casing along foldline and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the casing close to the fold along the waistline seam leaving an opening at one sideseam for inserting the casing.", sBodyText)
        AppendNumberedListItemHTML("Insert elastic and distribute the fullness.", sBodyText)
        AppendNumberedListItemHTML("Adjust the elastic to fit and sew the ends together securely.", sBodyText)
        AppendNumberedListItemHTML("Pull the ends inside the casing and slip stitch the opening.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' This picture comes from the WAISTLINES folder rather than FITGARMENTS.
        sImageName = udtImagePath.GuideSheets & "WAISTLINES\" & "ElasticWaist.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Adds the set-in sleeve step, preceded by whatever SleeveMarkings writes into the same body
    ''' text. The pictures are left to SetInSleevePics, which takes no arguments.
    ''' </summary>
    Friend Sub SewFitGarmentsSetInSleeves(ByRef sBodyText As String)

        ' This is called before the counter is raised and before this step's divider, so its
        ' output lands ahead of this step in the body text.
        SleeveMarkings(sBodyText)

        giStepCounter = giStepCounter + 1
        ' The title is built from the sleeve style text; for example, a SleeveStyle of "Set-In"
        ' gives "Set-In Sleeve".
        sStepTitle = udtStyleText.SleeveStyle & " Sleeve"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The note sits between the title and the list row, so it appears above the numbered
        ' items.
        InsertGSNoteHTML("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' SetUnitTextPositions receives a fractional and a decimal form of each distance and
        ' returns the text spliced into the sentence; the two calls here pass 1/8 with 0.25 and
        ' 1/4 with 0.6.
        AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together fold the sleeve in half matching and pinning the underarm seam lines.", sBodyText)
        AppendNumberedListItemHTML("Stitch the underarm seam along the seam line. Press the underarm seam flat.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, insert the sleeve into the armhole.  Pin the sleeve matching the front rectangle and back circle markings to the corresponding front and back armhole markings. Match the bodice shoulder seam to the shoulder notch and the side seam to the sleeve underarm seam.  Pull up the machine basting threads and ease the sleeve evenly, pinning as you go.  Check the sleeve cap to be certain no puckers have formed.", sBodyText)
        AppendNumberedListItemHTML("Stitch the sleeve into the armhole being careful not to sew in puckers.  Stitch again " & SetUnitTextPositions("1/4", "0.6") & " inside the first row of stitching.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam close to the stitching line below the front rectangle and back circle markings.", sBodyText)
        AppendNumberedListItemHTML("Press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The pictures follow the closed list, in the same order the other steps use.
        SetInSleevePics()

    End Sub

    ''' <summary>
    ''' Adds a combined seam and sleeve step for sleeves sewn flat: shoulders first, then the sleeve
    ''' into the open armhole, then the side and underarm seams. The list row stays open across the
    ''' style Select, so the style-specific items land between the fixed ones and end with the
    ''' shared pressing item.
    ''' </summary>
    Friend Sub SewFitGarmentsShirtSleeves(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Fit Garment Seams and Sleeve"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Open out the shoulder seams, and with RIGHT sides together, stitch the sleeve to the garment front and back armhole matching the marking symbols and shoulder notch.", sBodyText)
        AppendNumberedListItemHTML("Press both bodice and sleeve seam allowances toward the sleeve.", sBodyText)

        ' Only the two style groups below set sImageName and sImageName1; any other style gets the
        ' fixed items without sideseam lines.
        Select Case udtStyleText.UStyle
            Case "Fitting Dress", "Fitting Shirt", "Fitting Top"
                ' This follows the same flag rule as the seam step (2 and 3 unfitted, 4 and 5
                ' fitted, otherwise sheath), and it sets the shoulder picture and the side and
                ' underarm picture together.
                Select Case udtGlobal.ProgramFlag
                    Case 2, 3
                        sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\" & "UnfittedTopShoulderSeams.png"
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "FitGarmentSideUnderarmSeamsUnfitted.png"
                    Case 4, 5
                        sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\" & "FittedTopShoulderSeams.png"
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "FitGarmentSideUnderarmSeamsFitted.png"
                    Case Else
                        sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\" & "SheathShoulderSeams.png"
                        sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "SheathSideseams.png"
                End Select
                ' This is appended after the picture choice but still inside the open list, so it
                ' follows the sleeve pressing item.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at sideseams from the hemline to the armhole.", sBodyText)
            ' Leotards start the sideseam at the leg opening and add the crotch seam, giving one
            ' more item than the other group.
            Case "Fitting Leotard"
                sImageName1 = udtImagePath.GuideSheets & "FITGARMENTS\" & "LeotardShoulderSeams.png"
                sImageName = udtImagePath.GuideSheets & "FITGARMENTS\" & "LeotardSideUnderarmSeams.png"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at sideseams from the leg opening to the armhole.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the crotch seam.", sBodyText)
        End Select
        ' Every style ends with this item, which is placed before the row is closed.
        AppendNumberedListItemHTML("Press the seams.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The sleeve picture is the same for every style and is paired with the shoulder picture
        ' chosen above.
        sImageName2 = udtImagePath.GuideSheets & "FITGARMENTS\" & "ShirtSleeveSeams.png"

        ' The shoulder and sleeve pictures are shown side by side, and then a second divider
        ' separates them from the side and underarm picture placed last.
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
        InsertImageDivider()

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
