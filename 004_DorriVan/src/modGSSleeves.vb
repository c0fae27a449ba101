''' <summary>
''' Builds the sleeve section of an HTML sewing guide sheet by appending steps to a caller's string
''' passed ByRef. SleeveGuideSheet is the entry point. It sends cape sleeves (style 100) to
''' SewCapeSleeve and passes named sleeve treatments to modGSSleeveTreatments. Unless a treatment
''' ends the section there, it then adds markings and a placket and calls SewSleeves. SewSleeves
''' picks its instructions from the numeric codes in udtStyle and the text in udtStyleText, wraps
''' most of them in one numbered-list row, and hands hems, facings and cuffs to helpers or to
''' modGSSleeveCuffs. The module fields are scratch values shared by these methods.
''' </summary>
Friend Module modGSSleeves


    ''' <summary>
    ''' Scratch title, overwritten on each non-detachable pass through SewSleeves before it is
    ''' inserted.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Scratch image path; in this module only SetInSleeveTreatments sets and reads it.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Column span handed to CreateNumberedListRowHTML, kept as text because that call takes a
    ''' string.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Appends sleeve construction steps to sBodyText. Detachable sleeves take a short path with no
    ''' step title or list row of their own. Other sleeves get any hem-facing or godet steps first,
    ''' then one titled step whose list items depend on SleeveStyle, then hem or cuff finishing
    ''' chosen by style and hem shape.
    ''' </summary>
    Friend Sub SewSleeves(ByRef sBodyText As String)

        ' Detachable path: convertible-sleeve steps, then hem-shape steps when the cuff code is 0,
        ' otherwise cuff steps for any nonzero code, negative ones included.
        If udtStyle.SleeveDetachable Then
            SewConvertibleSleeve(sBodyText)
            If udtStyle.SleeveCuff = 0 Then
                SewSleeveHemShape(sBodyText)
            Else : modGSSleeveCuffs.SewSleeveCuffs(sBodyText)
            End If
        Else

            ' This runs before the step counter advances, so facing steps (hem shapes 5, 6, 7) or
            ' godet steps (100) come ahead of the sleeve step. The closing hem/cuff block skips
            ' these same shapes.
            Select Case udtStyle.SleeveHemShape
                Case 5, 6, 7
                    SewSleeveHemFacing(sBodyText)
                Case 100
                    modGSSleeveCuffs.SleeveHemShapeGodet(sBodyText)
            End Select
            ' The counter is advanced once for the sleeve step, before its divider and title are
            ' inserted.
            giStepCounter = giStepCounter + 1

            ' The title comes from the display text. For example, a SleeveStyle text of "Puff"
            ' gives "Puff Sleeve".
            sStepTitle = udtStyleText.SleeveStyle & " Sleeve"

            modGuideSheets.InsertImageDivider()
            InsertStepTitleHTML(sStepTitle, sBodyText)

            ' Styles 1 and 100 get no shoulder-notch note; style 1's list below finishes the
            ' armhole with a facing and has no sleeve cap to ease.
            Select Case udtStyle.SleeveStyle
                Case 1, 100
                Case Else
                    InsertGSNoteHTML("You MAY need to move the shoulder notch on the sleeve forward or backward slightly to get the best distribution of ease.  It is perfectly fine to do so and will not affect the fit of your garment.", sBodyText)
            End Select

            ' Construction notes for small patterns go in before the list row opens, so they sit
            ' outside the numbered items.
            If gbSmallPatterns Then DollsConstructionNotes("Sleeves", sBodyText)

            ' Every item appended until EndNumberedListRowHTML lands in this one row. Styles whose
            ' case is empty still open and close it.
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

            Select Case udtStyle.SleeveStyle
                ' Styles 0 and 100 get a single armhole-finishing item and no sleeve assembly.
                Case 0, 100
                    AppendNumberedListItemHTML("Clean finish the armholes or apply bias binding or decorative serging.", sBodyText)
                ' Style 3 hems inside the list, which is why the closing hem/cuff block excludes
                ' style 3.
                Case 3
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    AppendNumberedListItemHTML("Finish raw edge of sleeve hem as desired.", sBodyText)
                    AppendNumberedListItemHTML("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                    AppendNumberedListItemHTML("Stitch permanently in place using appropriate technique.", sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                Case 4
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    ' Style 4 eases the hemline only when a cuff code above 0 is set. With code 0
                    ' it hems inside the list instead. Style 4 is excluded from the closing block,
                    ' so no hem or cuff helper runs for it in this method.
                    If udtStyle.SleeveCuff > 0 Then AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve hemline between the seam allowances.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    If udtStyle.SleeveCuff = 0 Then
                        AppendNumberedListItemHTML("Finish raw edge of sleeve hem as desired.", sBodyText)
                        AppendNumberedListItemHTML("Turn sleeve hem to inside of sleeve along foldline and press.", sBodyText)
                        AppendNumberedListItemHTML("Stitch permanently in place using appropriate technique.", sBodyText)
                    End If
                    SewSmoothSleeveCap(sBodyText)
                ' Style 6 faces the hem before closing the underarm. The underarm seam is written
                ' as plain items here rather than through SewSleeveUnderarmSeam, and the cap is
                ' eased only after the facing is turned.
                Case 6
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve facings to sleeve along the bottom edge.", sBodyText)
                    AppendNumberedListItemHTML("Trim and clip the seam.", sBodyText)
                    AppendNumberedListItemHTML("Open the facing out and, with RIGHT sides together, stitch and trim the the underarm seams.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finish and press the underarm seam.", sBodyText)
                    AppendNumberedListItemHTML("Turn the facing to the inside matching the facing sleeve cap with the fashion fabric sleeve cap.", sBodyText)
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                ' Style 17 builds the split-sleeve placket and closures while the sleeve is still
                ' flat, before the underarm seam is sewn.
                Case 17
                    AppendNumberedListItemHTML("Press under the seam allowance on each center seam.", sBodyText)
                    AppendNumberedListItemHTML("Fold under each placket along the foldline and stitch.", sBodyText)
                    AppendNumberedListItemHTML("Overlap the front sleeve over the back sleeve.", sBodyText)
                    AppendNumberedListItemHTML("Baste the center placket at the hemline.", sBodyText)
                    AppendNumberedListItemHTML("Stitch buttonholes and attach buttons or attach snaps or other closures as desired.", sBodyText)
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                Case 14
                    'sleeves with flounce and ruffle treatments

                    Select Case udtStyleText.SleeveTreatment
                        ' Dart-seam treatments add no vertical-seam items. For example,
                        ' SleeveTreatment "Dart Seam Flounce" yields only the ease-stitch item,
                        ' the underarm seam and the cap.
                        Case "Dart Seam Flounce", "Dart Seam Ruffle"
                        Case Else
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve back to sleeve front along the vertical seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)
                    End Select
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                ' Style 1 lists armhole-facing steps only; no ease stitching, underarm seam or cap
                ' setting is added.
                Case 1
                    AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back armhole facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the front armhole facing to back armhole facing at the shoulder seams and sideseam.", sBodyText)
                    AppendNumberedListItemHTML("Finish the seam allowances, if desired, and press.", sBodyText)
                    AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the armhole facing to the garment matching the shoulder seams and sideseams.", sBodyText)
                    AppendNumberedListItemHTML("Trim and grade the facing seam allowance keeping the garment seam wider than the facing seam.", sBodyText)
                    AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
                    AppendNumberedListItemHTML("Press the facing to the inside of the garment along the seamline of the facing and tack in place.", sBodyText)
                ' Styles 5 and 18 use the same basic set-in sequence as style 2: ease the cap,
                ' close the underarm, set the cap.
                Case 5, 18
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                Case 10
                    AppendNumberedListItemHTML("With RIGHT sides together, sew back sleeve to front sleeve along the vertical seam line, matching marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish and press seam.", sBodyText)
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                Case 8
                    AppendNumberedListItemHTML("From the RIGHT side of the fabric, fold and press each outside pleat line to match the center pleat line.", sBodyText)
                    AppendNumberedListItemHTML("Baste the pleat along the sleeve cap at shoulder and across the hemline to hold it in place.", sBodyText)

                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                Case 2
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the sleeve cap between the ease stitch markings (small empty circles).  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    SewSleeveUnderarmSeam(sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                ' Style 7 finishes the armhole with a binding in the list itself, so
                ' SewSmoothSleeveCap is not called.
                Case 7
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch sleeve facing to sleeve along the bottom edge.", sBodyText)
                    AppendNumberedListItemHTML("Trim and clip the seam and apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Turn the facing to the inside matching the facing sleeve cap with the fashion fabric sleeve cap.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, baste the sleeve along the armhole seam matching the sleeve markings.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the armhole binding along the armhole seam.", sBodyText)
                    AppendNumberedListItemHTML("Trim the seam and clip the curves.", sBodyText)
                    AppendNumberedListItemHTML("Turn the binding to the inside and press.", sBodyText)
                    AppendNumberedListItemHTML("Stitch to secure the binding in place.", sBodyText)

                Case 9
                    AppendNumberedListItemHTML("Fold and press the front and back hemlines and vent as shown..", sBodyText)
                    AppendNumberedListItemHTML("Apply interfacing to the hem allowance and vent of the upper and under sleeves.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the under sleeve to upper sleeve matching the circle markings and vents.", sBodyText)
                    AppendNumberedListItemHTML("Stitch the seam pivoting and the vent as shown.", sBodyText)
                    AppendNumberedListItemHTML("Clip the corner at the vent as shown.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the undersleeve to the upper sleeve matching the rectangle markings.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish and press the seam.", sBodyText)
                    SewSmoothSleeveCap(sBodyText)
                    ' Lining code 2 only presses the hem under; every other lining value also
                    ' finishes the raw edge and stitches the hem.
                    If udtStyle.Lining = 2 Then
                        AppendNumberedListItemHTML("Press under hem allowance.", sBodyText)
                    Else
                        AppendNumberedListItemHTML("Finish raw edge of hemline.", sBodyText)
                        AppendNumberedListItemHTML("Press under hem allowance and stitch to secure", sBodyText)
                    End If

                Case 11
                Case 12
                Case 13
                Case 15
                Case 16

            End Select
            ' Closes the row opened before the style Select; it must stay after the last appended
            ' item.
            EndNumberedListRowHTML(sBodyText)

            ' Set-in sleeve pictures are added only when images are printed, and only after the
            ' list row is closed.
            If gbPrintImages Then SetInSleevePics()

            ' The excluded styles either hem inside the list (3, 4, 9), finish with facings or
            ' binding (1, 6, 7), or get no hem or cuff steps here (15, 100).
            Select Case udtStyle.SleeveStyle
                Case 1, 3, 4, 6, 7, 9, 15, 100
                Case Else
                    Select Case udtStyle.SleeveHemShape
                        ' Hem shape 2 with cuff 0 gives hem-shape steps, and cuff 4 gives cuff
                        ' steps only. A negative cuff code gets neither.
                        Case 2
                            'loose in or without cuff
                            If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                            If udtStyle.SleeveCuff > 0 Then modGSSleeveCuffs.SewSleeveCuffs(sBodyText)
                        ' Shapes 3 and 4 always get hem-shape steps, followed by cuff steps when a
                        ' cuff code above 0 is set.
                        Case 3, 4 ' cap shape - mullet, tapered with or without cuffs
                            SewSleeveHemShape(sBodyText)
                            If udtStyle.SleeveCuff > 0 Then modGSSleeveCuffs.SewSleeveCuffs(sBodyText)
                        ' These shapes were already handled by the facing or godet call at the
                        ' start of the method.
                        Case 5, 6, 7, 100
                        Case Else
                            If udtStyle.SleeveCuff = 0 Then SewSleeveHemShape(sBodyText)
                            If udtStyle.SleeveCuff > 0 Then modGSSleeveCuffs.SewSleeveCuffs(sBodyText)
                    End Select
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Entry point for the sleeve section. Style 100 is handed entirely to SewCapeSleeve. Otherwise
    ''' the treatment text picks a treatment routine, and four of those routines end the section.
    ''' The rest continue through markings, then the placket, then SewSleeves, and that order sets
    ''' the order of the steps in the output.
    ''' </summary>
    Friend Sub SleeveGuideSheet(ByRef sBodyText As String)

        Select Case udtStyle.SleeveStyle

            Case 100
                SewCapeSleeve(sBodyText)
            Case Else

                Select Case udtStyleText.SleeveTreatment

                    ' These three cases and the next two call the same routine and then continue
                    ' into the shared steps below.
                    Case "Back Flounce Inset", "Back Ruffle Inset"
                        modGSSleeveTreatments.SewSleeveTrtBackInsets(sBodyText)
                    Case "Dart Seam Flounce", "Dart Seam Ruffle"
                        modGSSleeveTreatments.SewSleeveTrtBackInsets(sBodyText)
                    Case "Back Wing Inset"
                        modGSSleeveTreatments.SewSleeveTrtBackInsets(sBodyText)
                    Case "Chevron"
                        modGSSleeveTreatments.SewSleeveTrtChevron(sBodyText)
                    Case "Diamond Inset", "Teardrop Inset"
                        modGSSleeveTreatments.SewSleeveTrtDiamondInsets(sBodyText)
                    Case "Inset Gathers", "Inset Pleats"
                        modGSSleeveTreatments.SewSleeveTrtFrontInsets(sBodyText)
                    Case "Pointed", "Rounded", "Stepped"
                        modGSSleeveTreatments.SewSleeveTrtPointed(sBodyText)
                    ' For this case and the three after it, the treatment routine produces the
                    ' whole remaining section. Exit Sub skips markings, placket and SewSleeves.
                    Case "Tie Opening"
                        modGSSleeveTreatments.SewSleeveTrtTieOpening(sBodyText)
                        Exit Sub
                    Case "Band with Flounce", "Band with Ruffle"
                        modGSSleeveTreatments.SewSleeveTrtBands(sBodyText)
                        Exit Sub
                    Case "Flared Slit"
                        modGSSleeveTreatments.SewSleeveTrtFlaredSlit(sBodyText)
                        Exit Sub
                    Case "Low Puff"
                        modGSSleeveTreatments.SewSleeveTrtLowPuff(sBodyText)
                        Exit Sub
                End Select

                ' Shirt sleeves get no markings from this method.
                If Not gbShirtSleeve Then SleeveMarkings(sBodyText)

                ' Cuff codes in this list never get placket steps. Any other value gets them when
                ' either the cuff or placket code is above 0. For example, cuff 0 with placket 1
                ' gives a placket, while cuff 3 gives none whatever the placket code.
                Select Case udtStyle.SleeveCuff
                    Case 3, 5, 6, 10, 13, 14, 15, 16, 17, 100
                    Case Else
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then modGSSleeveCuffs.SewSleevePlacket(sBodyText)
                End Select

                ' Called last so that the sleeve assembly steps follow the markings and placket
                ' steps.
                SewSleeves(sBodyText)

        End Select

    End Sub

    ''' <summary>
    ''' Adds a divider and the set-in sleeve cap image with an empty caption. It takes no body text,
    ''' so it writes nothing into sBodyText.
    ''' </summary>
    Friend Sub SetInSleeveTreatments()

        modGuideSheets.InsertImageDivider()
        ' The folder is joined by plain concatenation, so udtImagePath.GuideSheets must already
        ' end with a path separator.
        sImageName = udtImagePath.GuideSheets & "SLEEVES\SleeveCapSetIn.png"
        modGuideSheets.PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
