''' <summary>
''' Writes the collar and neckline-binding part of a sewing guide sheet, driven by the current style
''' settings in udtStyle and udtStyleText. CollarGuideSheet is the entry point. It hands band
''' collars, closure 4 or 5 styles and open back necklines to SewCollarBand, SewBPCollars and
''' SewOpenNeckCollars; otherwise it writes the steps itself, then calls CollarPics and, for collar
''' style 28, SewBindingCollar. Instruction text flows into the sBodyText string passed by reference
''' through the title, note, label and numbered-list helpers, and each list is opened with
''' CreateNumberedListRowHTML and closed with EndNumberedListRowHTML. Illustrations go through
''' helpers that never receive sBodyText, using file paths built from the module fields, which the
''' routines reassign before building each path.
''' </summary>
Module modGSCollars
    ''' <summary>
    ''' Heading text for the current step. It is the collar style text plus " Collar", except in
    ''' SewBindingCollar, which uses the fixed title "Neckline Binding".
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Scratch path for single-image placement. Each assignment is consumed by the next
    ''' PlaceImageWithCaptionAboveHTML call before the field is assigned again, so no value carries
    ''' over between routines.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' First path of a side-by-side pair. PlaceStaystitching also writes this field and
    ''' sImageName2, so CollarPics assigns its own pairs only after its PlaceStaystitching call;
    ''' reversing that order would place the staystitching pair in their place.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' File-name fragment for the collar. It starts as the collar style text with spaces removed,
    ''' but SewBPCollars, SewBindingCollar and CollarPics each remap it, so its value depends on
    ''' which routine ran last. For example, CollarStyle 21 becomes "CutOnBand" in SewBPCollars but
    ''' "StandFall" in CollarPics.
    ''' </summary>
    Private sCollarStyle As String
    ''' <summary>
    ''' Front-closure abbreviation, used both as folder and as file prefix. With an abbreviation X
    ''' and collar fragment Shirt, the built path is "COLLARS\X\XShirtCollar.png".
    ''' </summary>
    Private sFClosure As String
    ''' <summary>
    ''' Front neckline abbreviation at module level. In this module it is read only by CollarPics
    ''' for collar style 26. PlaceStaystitching declares a local of the same name, so calls to it
    ''' leave this field unchanged.
    ''' </summary>
    Private sFNeck As String
    ''' <summary>
    ''' Column span passed to every numbered-list row opened in this module.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Chooses how the collar step is written. Select Case True runs the first branch whose
    ''' condition holds, so a band collar wins over the closure test: CollarBand True with UClosure
    ''' 4 goes to SewCollarBand, which has its own closure 4/5 branch. For styles handled inline,
    ''' the order is title, optional notes, instruction lists, then CollarPics for the images and,
    ''' for collar style 28 only, SewBindingCollar as a second step.
    ''' </summary>
    Friend Sub CollarGuideSheet(ByRef sBodyText As String)
        sCollarStyle = Replace(udtStyleText.CollarStyle, " ", String.Empty)
        Select Case True
            Case udtStyle.CollarBand
                SewCollarBand(sBodyText)
            ' Both comparisons are evaluated because Or does not short-circuit; with integer
            ' fields that is harmless. SewBPCollars writes its own title, lists and images, so
            ' none of the inline steps, CollarPics or SewBindingCollar run for these closures.
            Case udtStyle.UClosure = 4 Or udtStyle.UClosure = 5
                SewBPCollars(sBodyText)
            Case Else
                ' These back neckline values match the set that SewOpenNeckCollars maps to "Back".
                ' Exit Sub leaves before the step counter and title below, because
                ' SewOpenNeckCollars adds its own. CollarPics and the binding are skipped too:
                ' BNeckline 3 with CollarStyle 28 gets only the open-neck collar step.
                Select Case udtStyle.BNeckline
                    Case 2, 3, 4, 5, 100
                        SewOpenNeckCollars(sBodyText)
                        Exit Sub
                End Select
                ' Only the inline path reaches here. The counter is advanced once for this collar
                ' section before its title is inserted.
                sStepTitle = udtStyleText.CollarStyle & " Collar"
                giStepCounter = giStepCounter + 1
                InsertImageDivider()
                Call InsertStepTitleHTML(sStepTitle, sBodyText)
                ' Back closures 1 to 4 get a note about the center back opening and placket.
                ' Collar style 100 is left without it because its branch is empty. The same note
                ' is repeated in SewCollarBand and SewBPCollars, so wording changes must be made
                ' in all three places.
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4
                        If udtStyle.CollarStyle = 100 Then
                        Else
                            Call InsertGSNoteHTML(" This style has a " & udtStyleText.BClosure & " closure. The collar has been drafted with an opening at center back and an overlap placket for buttons, snaps or hook and loop tape." & "  The placket can be trimmed off and the collar left open at the center back, if desired." & "  Finish the center back seam as desired.", sBodyText)
                        End If
                End Select
                ' Offers sewing the collar without a neckline facing, but only for these collar
                ' styles and only when UClosure is 0 or 7. Those same two closure values select
                ' the "NC" image prefixes in CollarPics and SewBindingCollar.
                Select Case udtStyle.CollarStyle
                    Case 1, 2, 4, 5, 6, 16
                        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 7 Then
                            Call InsertGSNoteHTML("This collar can be sewn without a neckline facing by turning up the long edge of the collar facing (not shown) and stitching it over the neck seam.  The neckline facing would then be omitted.", sBodyText)
                        End If
                End Select
                ' Each Case writes one or more numbered lists of steps. A style value not listed,
                ' or one whose Case is empty, writes no list here but still falls through to
                ' CollarPics and the style 28 check below.
                Select Case udtStyle.CollarStyle
                    Case 1, 2, 4, 5, 6, 7, 16, 21, 31, 32, 33, 34, 35
                        ' Shared flat-collar sequence. Only style 4 differs, at the stitching
                        ' step, where it adds the choice of a rounded or square center front.
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
                        Select Case udtStyle.CollarStyle
                            Case 4
                                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open." & "  Stitch following the rounded or square center front seam as desired." & " Trim and clip the seam.", sBodyText)
                            Case Else
                                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open." & " Trim and clip the seam.", sBodyText)
                        End Select
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the collar to the neck seam.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Style 100 adds a step to stitch darts in both collar layers, plus
                    ' interfacing trimmed inside each dart. Its basting step warns not to trim the
                    ' seam allowances.
                    Case 100
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing." & "  If using iron on interfacing, trim the interfacing from inside each dart.", sBodyText)
                        Call AppendNumberedListItemHTML("Fold and stitch the darts in the collar and the collar facing.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open." & " Trim and clip the seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the collar to the neck seam." & "  DO NOT trim the seam allowances at this time.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)

                    ' Style 30 writes "each collar" in the plural. Its text matches the list for
                    ' 13 and 22 below word for word, so a wording change in one is needed in the
                    ' other to keep them alike.
                    Case 30
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open." & " Trim and clip the seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the collar to the neck seam." & "  DO NOT trim the seam allowances at this point.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)

                    Case 13, 22
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch each collar to each collar facing leaving the neck seam open." & " Trim and clip the seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the collar to the neck seam." & "  DO NOT trim the seam allowances at this point.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Style 8 places its closure note ahead of the list, so the note comes before
                    ' the first step in sBodyText. The list itself has no interfacing step; it
                    ' folds the collar and stitches the ends instead.
                    Case 8
                        Call InsertGSNoteHTML("The front zipper closure is shown in the illustrations.  Construction and placement of the collar for other closures will look slightly different.  Be sure to match the center front and center back seams for all closures.", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Press one long edge to the inside WRONG sides together.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the two short ends.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam matching " & "the rectangle marking symbols to the shoulder seam, the diamond " & "marking symbols to center front, and the circle markings with center " & "back and stitch to the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("DO NOT trim the seam allowances at this time.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Folded collar with interfacing on one half. Its last step refers to a
                    ' neckline facing applied later, so it reads as a reminder rather than an
                    ' immediate action.
                    Case 3, 29
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one half of the collar as shown.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the two short ends.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the collar to the neck seam" & " matching the marking symbols, center fronts and center backs.", sBodyText)
                        Call AppendNumberedListItemHTML("DO NOT trim the seam allowances at this time.", sBodyText)
                        Call AppendNumberedListItemHTML("After applying the neckline facing, press collar and topstitch close to neck seam.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Style 9 joins the collar into a ring by stitching the short ends first. It
                    ' then stitches the collar down, with no facing or interfacing step.
                    Case 9
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold collar in half matching short ends and stitch short ends.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                        Call AppendNumberedListItemHTML("With WRONG sides together, fold collar in lengthwise along the foldline matching the raw edges and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Fold the collar in half along the seam line and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols." & "  Match the diamond marking symbols to garment center front.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the collar along the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Style 11 takes its longer list only for front neckline 5 or 6 with UClosure
                    ' 0. That list adds staystitching, a clip at the vee point and pinning the
                    ' collar point to it. Every other combination, whether through the inner Case
                    ' Else or the outer Case Else, writes the same seven steps.
                    Case 11
                        Select Case udtStyle.FNeckline
                            Case 5, 6
                                Select Case udtStyle.UClosure
                                    Case 0
                                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold collar in half matching short" & " ends and stitch short ends.", sBodyText)
                                        Call AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
                                        Call AppendNumberedListItemHTML("With WRONG sides together, fold collar in lengthwise along" & " the foldline matching the raw edges and press.", sBodyText)
                                        Call AppendNumberedListItemHTML("Staystitch the neckline edge.", sBodyText)
                                        Call AppendNumberedListItemHTML("Clip the neckline seam to the staystitching at the point of" & " the vee.", sBodyText)
                                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam" & " matching the marking symbols.", sBodyText)
                                        Call AppendNumberedListItemHTML("Spread the neckline out flat and pin the point of the collar" & " staystitching to the point of the neckline staystitching.", sBodyText)
                                        Call AppendNumberedListItemHTML("Stretch the collar to fit the neck seam between the markings" & " and stitch the collar.", sBodyText)
                                        Call AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up" & " and the seam allowances down.", sBodyText)
                                        Call AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                                        Call EndNumberedListRowHTML(sBodyText)
                                    Case Else
                                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold collar in half matching short" & " ends and stitch short ends.", sBodyText)
                                        Call AppendNumberedListItemHTML("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                                        Call AppendNumberedListItemHTML("With WRONG sides together, fold collar in lengthwise along the" & " foldline matching the raw edges and press.", sBodyText)
                                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam" & " matching the marking symbols.  The diamond symbols mark center" & " front.", sBodyText)
                                        Call AppendNumberedListItemHTML("Stretch the collar to fit the neck seam between the markings" & " and stitch the collar.", sBodyText)
                                        Call AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up" & " and the seam allowances down.", sBodyText)
                                        Call AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                                        Call EndNumberedListRowHTML(sBodyText)

                                End Select
                            Case Else
                                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold collar in half matching short" & " ends and stitch short ends.", sBodyText)
                                Call AppendNumberedListItemHTML("Trim the seam, apply desired seam finish, and press the seam.", sBodyText)
                                Call AppendNumberedListItemHTML("With WRONG sides together, fold collar in lengthwise along the" & " foldline matching the raw edges and press.", sBodyText)
                                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam" & " matching the marking symbols.  The diamond symbols mark center" & " front.", sBodyText)
                                Call AppendNumberedListItemHTML("Stretch the collar to fit the neck seam between the markings" & " and stitch the collar.", sBodyText)
                                Call AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up" & " and the seam allowances down.", sBodyText)
                                Call AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                                Call EndNumberedListRowHTML(sBodyText)

                        End Select
                    ' Style 24 has the shortest list: fold, pin, stretch, stitch, finish. There is
                    ' no staystitching step.
                    Case 24
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("With WRONG sides together, fold collar in half lengthwise along the foldline matching the raw edges and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar to the neck seam matching the marking symbols and center front.", sBodyText)
                        Call AppendNumberedListItemHTML("Stretch the collar to fit the neck seam between the markings and stitch the collar.", sBodyText)
                        Call AppendNumberedListItemHTML("Serge or overcast the seam allowances and press the collar up and the seam allowances down.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the garment close to the collar seam to hold seams down.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)

                    ' Henley: four labeled lists for the tab and the binding. After CollarPics,
                    ' the style 28 check below calls SewBindingCollar, which adds a separate
                    ' Neckline Binding step.
                    Case 28
                        Call InsertGSNoteHTML("If you have not sewn the Henley before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                        Call InsertStepLabelHTML("Stitch the Tab", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the placket opening at the center front of the garment.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip diagonally into each corner to the staystitching.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing on one half of the each placket.", sBodyText)
                        Call AppendNumberedListItemHTML("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                        Call InsertStepLabelHTML("Make the Binding", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn under one long seam allowance on the binding and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the binding in half lengthwise and stitch the short ends. Trim and clip the seam." & "  Cut corners diagonally.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the binding right side out and press.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                        Call InsertStepLabelHTML("Attach the Binding", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Pin the binding to the RIGHT side of the garment along the neck seam, matching center fronts." & "  The center front edge of the collar will end at the center of each placket." & "  Be sure to keep the fold edge of the binding facing free of the neck seam." & "  Clip the garment neck seam where needed.", sBodyText)
                        Call AppendNumberedListItemHTML("Fold each tab section back on itself along the placket fold line and over the binding RIGHT SIDES together." & "  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the binding along the neck seam and across each tab section.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim and grade the neck seam allowances.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the plackets right side out and press along the neck edge.", sBodyText)
                        Call AppendNumberedListItemHTML("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                        Call InsertStepLabelHTML("Finish the Tab", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                        ' Gender values 1 and 3 lap the LEFT placket over the RIGHT. Any other
                        ' value, including 0, gets the mirrored wording. The same split is
                        ' repeated for style 10 below.
                        Select Case udtStyle.Gender
                            Case 1, 3
                                Call AppendNumberedListItemHTML("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                                Call AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                                Call AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                Call AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press." & "  Top stitch in place", sBodyText)
                                Call AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)
                            Case Else
                                Call AppendNumberedListItemHTML("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                                Call AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                                Call AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                Call AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press." & "  Top stitch in place", sBodyText)
                                Call AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)
                        End Select
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Tab collar: the same labeled structure as the Henley, with "Make the Collar"
                    ' in place of the binding lists. Unlike style 28, it gets no binding step
                    ' afterwards.
                    Case 10
                        Call InsertGSNoteHTML("If you have not sewn the tab collar before, we highly recommend that you practice on scrap fabric first.", sBodyText)
                        Call InsertStepLabelHTML("Make the Collar", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing, if desired." & "  If using ribbing for collar, omit this step.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn under neck edge of the collar facing along the seam line and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open." & " Trim and clip the seam.  Cut corners diagonally.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                        Call InsertStepLabelHTML("Stitch the Tab", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the placket opening at the center front of the garment.", sBodyText)
                        Call AppendNumberedListItemHTML("Clip diagonally into each corner to the staystitching.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste or iron on interfacing on one half of the each placket.  If using iron on interfacing, trim the seam allowances prior to application.", sBodyText)
                        Call AppendNumberedListItemHTML("With WRONG sides together, fold under one long edge of each placket and press.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin each placket to the placket opening matching the seam lines with the staystitching.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch in place just to the bottom seam line of the placket and back stitch.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim the seam allowances carefully and press all seam allowances of both plackets toward the center front.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                        Call InsertStepLabelHTML("Attach the Collar", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts, center backs, and marking symbols.  Clip the garment neck seam where needed." & " The center front edge of the collar will end at the center of each placket." & "  Be sure to keep the fold edge of the collar facing free of the neck seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Fold each tab section back on itself along the placket fold line and over the collar RIGHT SIDES together." & "  The folded edge of each placket should line along the staystitching of the placket opening.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the collar along the neck seam and across each tab section.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim and grade the neck seam allowances.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the plackets right side out and press along the neck edge.", sBodyText)
                        Call AppendNumberedListItemHTML("Slip stitch the folded edge of the collar facing to the neck seam.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                        Call InsertStepLabelHTML("Finish the Tab", sBodyText)
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("On the inside of the garment, slip stitch each placket along its folded edge over the stitching line.", sBodyText)
                        Select Case udtStyle.Gender
                            Case 1, 3
                                Call AppendNumberedListItemHTML("On the outside of the garment, lap the LEFT placket over the RIGHT placket and push the bottom raw edges of the RIGHT placket to the inside of the garment.", sBodyText)
                                Call AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the RIGHT placket with the remaining raw edge of the placket opening.", sBodyText)
                                Call AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                Call AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the LEFT placket to the inside of the placket and press." & "  Top stitch in place", sBodyText)
                                Call AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)
                            Case Else
                                Call AppendNumberedListItemHTML("On the outside of the garment, lap the RIGHT placket over the LEFT placket and push the bottom raw edges of the LEFT placket to the inside of the garment.", sBodyText)
                                Call AppendNumberedListItemHTML("Pull the garment out of the way and match the bottom raw edges of the LEFT placket with the remaining raw edge of the placket opening.", sBodyText)
                                Call AppendNumberedListItemHTML("Stitch across the bottom stitching line of the placket to secure the raw edges.", sBodyText)
                                Call AppendNumberedListItemHTML("On the outside of the garment, fold the bottom raw edges of the RIGHT placket to the inside of the placket and press." & "  Top stitch in place", sBodyText)
                                Call AppendNumberedListItemHTML("Press the plackets carefully and top stitch, if desired.", sBodyText)

                        End Select
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Single-layer hood with a drawstring casing pressed into the front edge,
                    ' basted to the neck seam like the collars.
                    Case 12
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam along the seam line.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the two hood sections along the center back and over head seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply any desired seam finish and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Make worked buttonholes or apply grommets at circle markings for drawstring openings.", sBodyText)
                        Call AppendNumberedListItemHTML("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                        Call AppendNumberedListItemHTML("Press under the front edge again along the foldline to create the drawstring casing.  Stitch close to the folded edge.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the hood to the neck seam matching the rectangle markings with the shoulder seams and the center front and center backs.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the hood to the neck seam.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Lined hood with an optional visor basted in before the lining is stitched.
                    ' The casing is formed by stitching around the hood opening rather than by
                    ' pressing.
                    Case 27
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam along the seam line.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the hood center sections to the left and RIGHT SIDES of the hood.", sBodyText)
                        Call AppendNumberedListItemHTML("Repeat for hood lining.", sBodyText)
                        Call AppendNumberedListItemHTML("Attach grommets or buttonholes in the lining where marked for the drawstring.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply any desired seam finish and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Open the hood out and press the seam allowance along the front edge that goes around the head to the inside WRONG sides together.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the optional visor.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together stitch the visor to the visor facing.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim and clip the seam allowances.  Turn right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the visor to the hood matching the marking symbols.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the hood lining to the hood matching the marking symbols.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch around the lining leaving the neck edge open.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch around the hood opening to create the drawstring casing.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the hood to the neck seam.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)

                    ' Style 14 clips the vee only when the center front is cut on the fold. Its
                    ' pinning step omits the diamond markings that most flat collars mention.
                    Case 14
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam along the seam line.  If the center front " & "seam is cut on the fold, clip to the staystitching at the point of " & "the vee.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of each collar facing.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch each collar to each " & "collar facing leaving the neck seam open. Trim and clip the " & "seam.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
                        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck " & "seam, matching center fronts, center backs, and the " & "rectangle markings to the garment shoulder seams.  Clip the " & "garment neck seam where needed.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the collar to the neck seam." & "  DO NOT trim the seam " & "allowances at this point.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Sailor-style collar with an inset and a tie ring. It is the only list here
                    ' that calls SetUnitTextPositions.
                    Case 15
                        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Call AppendNumberedListItemHTML("Staystitch the neck seam and clip to the staystitching at the point of" & " the vee.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
                        ' SetUnitTextPositions receives two forms of the measurement, and its
                        ' result is spliced into the sentence. Both forms have to be changed
                        ' together when a measurement changes.
                        Call AppendNumberedListItemHTML("Stitch reinforcement stitches about " & SetUnitTextPositions("1", "2.5") & " on each side of the circle markings and clip just to the stitching" & " on each collar and collar facing.", sBodyText)
                        Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch each collar to each" & " collar facing leaving the neck seam open between the circle " & "markings. Trim and clip the seam allowances.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch the outside edge of collar, if desired.", sBodyText)
                        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck " & "seam, matching center fronts with the circle markings, center " & "backs, and the rectangle markings to the garment shoulder seams.  " & "Clip the garment neck seam where needed.", sBodyText)
                        Call AppendNumberedListItemHTML("Baste the collar to the neck seam." & "  DO NOT trim the seam " & "allowances at this point.", sBodyText)
                        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar inset, if " & "desired.", sBodyText)
                        Call AppendNumberedListItemHTML("With WRONG sides together, fold the inset collar at the marked foldline and press.", sBodyText)
                        Call AppendNumberedListItemHTML("Topstitch outside edge of inset collar, if desired.", sBodyText)
                        Call AppendNumberedListItemHTML("Serge or overcast the remaining raw edges to finish them." & "  DO NOT trim the seam allowances.", sBodyText)
                        Call AppendNumberedListItemHTML("After the neckline facings have been applied to the neck seam, " & "position the inset collar where desired and stitch snaps in each " & "corner and corresponding snaps on the neckline facings to hold " & "the inset in place.", sBodyText)
                        Call AppendNumberedListItemHTML("Fold the tie ring in half lengthwise and stitch the long end " & SetUnitTextPositions("1/4", "0.6") & " from the raw edge.", sBodyText)
                        Call AppendNumberedListItemHTML("Trim the seam, turn right side out and press the tie ring such that" & " the seam is in the middle of the tie ring and the folds are to " & "the outside.", sBodyText)
                        Call AppendNumberedListItemHTML("Fold the tie ring in half with the seam on the outside matching " & "the two short ends.", sBodyText)
                        Call AppendNumberedListItemHTML("Stitch the short ends with a " & SetUnitTextPositions("1/4", "0.6") & " seam allowance.  " & "Trim and finish the seam allowances.", sBodyText)
                        Call AppendNumberedListItemHTML("Turn the tie ring right side out.", sBodyText)
                        Call AppendNumberedListItemHTML("Slip the tie ring over the collar ties and secure in place.", sBodyText)
                        Call EndNumberedListRowHTML(sBodyText)
                    ' Styles 17, 18, 19, 20, 23, 25 and 26 have empty cases, so no list is written
                    ' for them here. Control still continues to CollarPics.
                    Case 17

                    Case 18

                    Case 19

                    Case 20

                    Case 23

                    Case 25

                    Case 26

                End Select
                ' Runs after the lists for every inline style, including those that wrote none.
                ' CollarPics reassigns sCollarStyle, sFClosure and sFNeck, so values set earlier
                ' in this routine do not reach the image paths.
                Call CollarPics()
                ' Only the Henley continues into a binding step. SewBindingCollar advances
                ' giStepCounter again, so this style spans two numbered steps.
                If udtStyle.CollarStyle = 28 Then
                    SewBindingCollar(sBodyText)
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Writes the collar step for back necklines 2, 3, 4, 5 and 100 as two labeled lists, then the
    ''' staystitching images and a make-and-attach image pair. The steps and image names switch on
    ''' whether the garment type has a neckline facing.
    ''' </summary>
    Friend Sub SewOpenNeckCollars(ByRef sBodyText As String)
        ' Holds the facing side named in the interfacing step. Both Selects below run in order, so
        ' a front match overwrites "Back". For example, BNeckline 3 with FNeckline 5 gives
        ' "Front". Reached through CollarGuideSheet, the back match always sets at least "Back".
        Dim sNeckFacing As String = ""
        Dim bHasFacing As Boolean = True
        ' Garment type 11 is the only value treated as having no neckline facing. That value
        ' switches the pressing and stitching steps and adds the "NoFacing" suffix to the image
        ' names.
        If giGarmentType = 11 Then bHasFacing = False
        Select Case udtStyle.BNeckline
            Case 2, 3, 4, 5, 100
                sNeckFacing = "Back"
        End Select
        Select Case udtStyle.FNeckline
            Case 4, 5, 6, 9, 19, 100
                sNeckFacing = "Front"
        End Select
        sCollarStyle = Replace(udtStyleText.CollarStyle, " ", String.Empty)
        sStepTitle = udtStyleText.CollarStyle & " Collar"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Call InsertStepLabelHTML("Prepare the Collar", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' sNeckFacing is inserted whole, so the sentence reads "...of the Back neck..." or "...of
        ' the Front neck...".
        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the " & sNeckFacing & " neck of the collar facing.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the collar facing to the collar leaving the neck seam open between the shoulder markings.", sBodyText)
        Call AppendNumberedListItemHTML("Trim the seams and cut the corners diagonally.", sBodyText)
        Call AppendNumberedListItemHTML("Clip the seam allowances at the shoulder markings.", sBodyText)
        ' Without a facing, the collar's own pressed neck edge is what later closes the seam. This
        ' step must come before turning the collar, which is why it sits inside the first list.
        If Not bHasFacing Then
            Call AppendNumberedListItemHTML("Press under one seam allowance along the neck edge between the shoulder markings.", sBodyText)
        End If
        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        Call InsertStepLabelHTML("Stitch Collar to Neck Seam", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam matching center back, center front, and shoulder markings.  Clip the garment neck seam where needed.", sBodyText)

        ' Without a facing, the collar is stitched and closed here. With a facing, it is only
        ' basted, leaving the final stitching to the facing step elsewhere.
        If Not bHasFacing Then
            Call AppendNumberedListItemHTML("Stitch the collar to the neck seam between the shoulder markings.", sBodyText)
            Call AppendNumberedListItemHTML("Press the collar up and the seam allowances to the inside.", sBodyText)
            Call AppendNumberedListItemHTML("Stitch the folded edge of the neck seam over the stitch line to close the collar.", sBodyText)
        Else
            Call AppendNumberedListItemHTML("Baste the collar to the neck seam between the shoulder markings.", sBodyText)
        End If
        Call EndNumberedListRowHTML(sBodyText)
        ' The staystitching pair comes before the collar images. PlaceStaystitching writes only
        ' sImageName1 and sImageName2, so the sImageName path built next is unaffected.
        Call PlaceStaystitching()
        ' Paths share the "MakeOpen" and "NCOpen" stems. With sCollarStyle "AbCd", the faced
        ' garment uses "COLLARS\MAKE\MakeOpenAbCdCollar.png", and garment type 11 uses
        ' "COLLARS\MAKE\MakeOpenAbCdCollarNoFacing.png".
        If bHasFacing Then
            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeOpen" & sCollarStyle & "Collar.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Call InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NCOpen" & sCollarStyle & "Collar.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeOpen" & sCollarStyle & "CollarNoFacing.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Call InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NCOpen" & sCollarStyle & "CollarNoFacing.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub
    ''' <summary>
    ''' Writes the band-collar step: the back-closure note, a Prepare the Collar list, then band
    ''' lists that depend on the closure, followed by staystitching and two images. Reached from
    ''' CollarGuideSheet whenever CollarBand is True, whatever the closure.
    ''' </summary>
    Friend Sub SewCollarBand(ByRef sBodyText As String)
        sCollarStyle = Replace(udtStyleText.CollarStyle, " ", String.Empty)
        sFClosure = GetGSFrontClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sStepTitle = udtStyleText.CollarStyle & " Collar"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The same back-closure note as in CollarGuideSheet, again skipped for collar style 100.
        Select Case udtStyle.BClosure
            Case 1, 2, 3, 4
                If udtStyle.CollarStyle = 100 Then
                Else
                    Call InsertGSNoteHTML(" This style has a " & udtStyleText.BClosure & " closure. The collar has been drafted with an opening at center back and an overlap placket for buttons, snaps or hook and loop tape." & "  The placket can be trimmed off and the collar left open at the center back, if desired." & "  Finish the center back seam as desired.", sBodyText)
                End If

        End Select
        Call InsertStepLabelHTML("Prepare the Collar", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
        Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing." & "  Miter the corners of the interfacing at the collar points to reduce bulk.", sBodyText)
        Call AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the collar facing to the collar leaving the neck seam open." & "  Stitch diagonally across the collar points for a couple of stitches to reduce bulk. Trim the seam and cut the corners diagonally.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
        Call AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' Closures 4 and 5 get a band with one edge pressed under, which is later edge-stitched
        ' over the neck seam. Any other closure sandwiches the collar in the band and only bastes
        ' it to the neck seam.
        Select Case udtStyle.UClosure
            Case 4, 5
                Call InsertStepLabelHTML("Stitch Collar to Collar Band", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one collar band section.", sBodyText)
                Call AppendNumberedListItemHTML("On the other collar band section, turn up the bottom edge along the seam line and press easing in any fullness." & "  Trim the seam.", sBodyText)
                Call AppendNumberedListItemHTML("Pin the open edge of the collar to the collar band matching the marking symbols.", sBodyText)
                Call AppendNumberedListItemHTML("Pin the other collar band section over the collar sandwiching the collar between the two collar bands.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch around the collar band leaving the neck edge open. Trim and clip the seams.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the collar band right side out and press.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
                Call InsertStepLabelHTML("Stitch Collar Band to Neck Seam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Pin the collar band to the RIGHT side of the garment along the neck seam, matching the marking symbols and clipping the garment neck seam where needed.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch the collar band to the neck seam keeping the pressed edge free.", sBodyText)
                Call AppendNumberedListItemHTML("Trim and clip the seam allowances and press seam toward the collar band.", sBodyText)
                Call AppendNumberedListItemHTML("Pin the pressed edge of the collar band over the neck seam and edge stitch around the collar band.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
            Case Else
                Call InsertStepLabelHTML("Stitch Collar to Collar Band", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one collar band section.", sBodyText)
                Call AppendNumberedListItemHTML("Pin the non-interfaced side of collar to the interfaced side of the collar band matching the center fronts and marking symbols and clipping the neck seam where necessary. Pin the non-interfaced collar band over the collar sandwiching the collar between the two collar bands. Stitch around the collar band leaving neck edge open. Trim and clip the seam.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the collar band right side out and press.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
                Call InsertStepLabelHTML("Stitch Collar Band to Neck Seam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.  Clip the garment neck seam where needed.", sBodyText)
                Call AppendNumberedListItemHTML("Baste the collar to the neck seam.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
        End Select
        Call PlaceStaystitching()
        ' The image choice follows the same closure split. Closures 4 and 5 build names from
        ' sCollarStyle and sFClosure; every other closure uses the two fixed DressShirt images,
        ' whatever the collar style.
        Select Case udtStyle.UClosure
            Case 4, 5
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case Else
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeDressShirtCollar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "COLLARS\SNG\SNGDressShirtCollar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select
    End Sub
    ''' <summary>
    ''' Writes the collar step for closures 4 and 5. It is called from CollarGuideSheet, and from
    ''' SewBindingCollar when that routine meets those closures. It sets its own file-name fragment,
    ''' writes the note and one of four list sets, then places staystitching and two images from the
    ''' "BP" folders.
    ''' </summary>
    Friend Sub SewBPCollars(ByRef sBodyText As String)
        sFNeck = GetGSFNeckAbbr()
        sFClosure = GetGSFrontClosureAbbr()
        ' Maps collar styles to image fragments. For example, 1, 2 and 7 share "Shirt" and 21
        ' becomes "CutOnBand"; all others take the style text without spaces.
        Select Case udtStyle.CollarStyle
            Case 1, 2, 7
                sCollarStyle = "Shirt"
            Case 21
                sCollarStyle = "CutOnBand"
            Case Else
                sCollarStyle = Replace(udtStyleText.CollarStyle, " ", String.Empty)
        End Select
        ' This override runs after the Select, so style 23 on front neckline 16 always uses the
        ' "BindingGathered" images, whatever the mapping gave.
        If udtStyle.FNeckline = 16 And udtStyle.CollarStyle = 23 Then sCollarStyle = "BindingGathered"
        sStepTitle = udtStyleText.CollarStyle & " Collar"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Select Case udtStyle.BClosure
            Case 1, 2, 3, 4
                If udtStyle.CollarStyle = 100 Then
                Else
                    Call InsertGSNoteHTML(" This style has a " & udtStyleText.BClosure & " closure. The collar has been drafted with an opening at center back and an overlap placket for buttons, snaps or hook and loop tape." & "  The placket can be trimmed off and the collar left open at the center back, if desired." & "  Finish the center back seam as desired.", sBodyText)
                End If

        End Select
        ' Styles not named in these Cases write no list. They still get the staystitching and
        ' images below.
        Select Case udtStyle.CollarStyle
            Case 23
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Staystitch the neckline seam.", sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline binding to the neckline and stitch.", sBodyText)
                Call AppendNumberedListItemHTML("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the binding to the inside and press.", sBodyText)
                Call AppendNumberedListItemHTML("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
            ' These four styles and the 1, 2, 7, 100 group below write identical text. They are
            ' split only by Case, so wording changes must be made in both.
            Case 5, 21, 26, 35
                Call InsertStepLabelHTML("Prepare the Collar", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one collar piece.", sBodyText)
                Call AppendNumberedListItemHTML("On the collar facing, turn up the bottom edge along the seam line and trim the seam.", sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar sections matching the marking symbols.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch around the collar leaving neck edge open.", sBodyText)
                Call AppendNumberedListItemHTML("Trim and clip the seam.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
                Call InsertStepLabelHTML("Stitch Collar to Neck Seam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching the marking symbols and center front and center back seams. Clip the garment neck seam where needed.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch the collar to the neck seam keeping the pressed edge free.", sBodyText)
                Call AppendNumberedListItemHTML("Trim and clip the seam allowances and press seam toward the collar.", sBodyText)
                Call AppendNumberedListItemHTML("Pin the pressed edge of the collar over the neck seam and top stitch close to the folded edge.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
            Case 1, 2, 7, 100
                Call InsertStepLabelHTML("Prepare the Collar", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one collar piece.", sBodyText)
                Call AppendNumberedListItemHTML("On the collar facing, turn up the bottom edge along the seam line and trim the seam.", sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar sections matching the marking symbols.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch around the collar leaving neck edge open.", sBodyText)
                Call AppendNumberedListItemHTML("Trim and clip the seam.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
                Call InsertStepLabelHTML("Stitch Collar to Neck Seam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching the marking symbols and center front and center back seams. Clip the garment neck seam where needed.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch the collar to the neck seam keeping the pressed edge free.", sBodyText)
                Call AppendNumberedListItemHTML("Trim and clip the seam allowances and press seam toward the collar.", sBodyText)
                Call AppendNumberedListItemHTML("Pin the pressed edge of the collar over the neck seam and top stitch close to the folded edge.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)

            ' Style 3 presses one long edge under before folding. That pressed edge is what the
            ' last step stitches over the neckline seam.
            Case 3
                Call InsertStepLabelHTML("Prepare the Collar", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
                Call AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one half of the collar as shown.", sBodyText)
                Call AppendNumberedListItemHTML("Press one long edge to the inside WRONG sides together.", sBodyText)
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise along the foldline.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch the two short ends.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seam allowances and clip the corners diagonally.", sBodyText)
                Call AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
                Call InsertStepLabelHTML("Stitch Collar to Neck Seam", sBodyText)
                Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Call AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching the marking symbols. Clip the garment neck seam where needed.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch the collar to the neck seam keeping the pressed edge free.", sBodyText)
                Call AppendNumberedListItemHTML("Trim and clip the seam allowances.", sBodyText)
                Call AppendNumberedListItemHTML("Stitch the collar folded edge over the neckline seam.", sBodyText)
                Call EndNumberedListRowHTML(sBodyText)
        End Select
        ' Staystitching images come after all lists and before the collar images.
        Call PlaceStaystitching()
        ' Styles 1, 2 and 7 share one fixed make image. Other styles, including 100, build both
        ' names from sCollarStyle. For example, style 21 gives "MakeBPCutOnBandCollar.png" and
        ' "BPCutOnBandCollar.png", and style 23 on front neckline 16 gives
        ' "MakeBPBindingGatheredCollar.png".
        Select Case udtStyle.CollarStyle
            Case 1, 2, 7
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBPShirtCollar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case Else
                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select
    End Sub
    ''' <summary>
    ''' Writes a "Neckline Binding" step. Through CollarGuideSheet it runs only after the Henley's
    ''' collar step. The wording and images depend on the front neckline, the closure, the collar
    ''' style and the style text.
    ''' </summary>
    Friend Sub SewBindingCollar(ByRef sBodyText As String)
        ' Reached from CollarGuideSheet, UClosure is never 4 or 5 here, because those closures are
        ' routed to SewBPCollars first. The check sends direct calls with those closures there as
        ' well, and Exit Sub stops this routine from also writing its own binding step.
        If udtStyle.UClosure = 4 Or udtStyle.UClosure = 5 Then
            SewBPCollars(sBodyText)
            Exit Sub
        End If
        ' Gathered front neckline 16 selects the "BindingGathered" image fragment; every other
        ' value uses "Binding".
        If udtStyle.FNeckline = 16 Then
            sCollarStyle = "BindingGathered"
        Else
            sCollarStyle = "Binding"
        End If
        ' Garment type 14 takes its closure abbreviation from a separate helper. That changes the
        ' folder and prefix of the closure image below.
        If giGarmentType = 14 Then
            sFClosure = GetGSHistoricCollarFrontClosureAbbr()
        Else
            sFClosure = GetGSFrontClosureAbbr()
        End If
        sFNeck = GetGSFNeckAbbr()
        ' The counter advances here as well, so a binding that follows a Henley collar step
        ' becomes its own numbered step.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Neckline Binding"
        InsertImageDivider()
        Call InsertStepTitleHTML(sStepTitle, sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Neckline 16 never gets the staystitch step. Other necklines get it only for collar style
        ' 23 or 0, since other collars, such as 28, already staystitched the neck in their own
        ' lists.
        If udtStyle.FNeckline = 16 Then
        Else
            If udtStyle.CollarStyle = 23 Or udtStyle.CollarStyle = 0 Then Call AppendNumberedListItemHTML("Staystitch the neckline seam.", sBodyText)
        End If
        ' Closures 0 and 7 sew the binding into a closed ring and fold it lengthwise. Other
        ' closures stitch the ends of a folded strip and turn it.
        Select Case udtStyle.UClosure
            Case 0, 7
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half and stitch the short ends together.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
                Call AppendNumberedListItemHTML("With WRONG sides together, fold the neckline binding in half lengthwise matching the long raw edges and press.", sBodyText)
            Case Else
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
                Call AppendNumberedListItemHTML("Trim the seams, press open, and turn the binding right side out and press.", sBodyText)
        End Select
        ' Gathered necklines, and the "Gathered Partlet" style, pull up basting while pinning.
        ' Otherwise, collar styles 23 and 0 bind the bare neckline, and any other style has the
        ' binding stitched over its collar, with the collar text inserted. For example, a style
        ' text "Ab" gives "...over the Ab collar and stitch."
        If udtStyle.FNeckline = 100 Or udtStyle.FNeckline = 16 Or udtStyleText.UStyle = "Gathered Partlet" Then
            Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline binding to the neckline pulling up the basting to gather and stitch.", sBodyText)
        Else
            If udtStyle.CollarStyle = 23 Or udtStyle.CollarStyle = 0 Then
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline binding to the neckline and stitch.", sBodyText)
            Else
                Call AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline binding to the neckline over the " & udtStyleText.CollarStyle & " collar and stitch.", sBodyText)
            End If
        End If
        ' These three closing steps are shared by every path through this routine.
        Call AppendNumberedListItemHTML("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)
        Call AppendNumberedListItemHTML("Turn the binding to the inside and press.", sBodyText)
        Call AppendNumberedListItemHTML("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' These two styles use fixed gathered images and skip the staystitching images entirely;
        ' the closure folder still comes from sFClosure.
        If udtStyleText.UStyle = "Gathered Partlet" Or udtStyleText.UStyle = "Raglan Chemise" Then
            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MAKEBindingGatheredCollar.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Call InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingFullGatheredCollar.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
            Call PlaceStaystitching()
            ' The make image follows the same ring-versus-strip split as the steps. For example,
            ' UClosure 0 with front neckline 12 gives "COLLARS\MAKE\MakeNCBindingCollar.png".
            Select Case udtStyle.UClosure
                Case 0, 7
                    sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                Case Else
                    sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
            End Select
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Call InsertImageDivider()

            ' Front necklines 100 and 16 share the gathered closure image. Neckline 100 still uses
            ' sCollarStyle "Binding" for its make image, because only 16 sets the gathered
            ' fragment above.
            Select Case udtStyle.FNeckline
                Case 100
                    sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingGatheredCollar.png"
                Case 16
                    sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "BindingGatheredCollar.png"
                Case Else
                    sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
            End Select
            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If


    End Sub
    ''' <summary>
    ''' Places the collar illustrations for the inline styles of CollarGuideSheet. It recomputes its
    ''' own fragments, places the collar-markings image and the staystitching pair, then picks make
    ''' and attach images by front neckline and collar style. Front neckline 5 has its own table;
    ''' every other neckline shares a second one.
    ''' </summary>
    Friend Sub CollarPics()
        sFClosure = GetGSFrontClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        ' Styles 1, 2, 7 and 16 share the "Shirt" images unless the style line text is
        ' "Scalloped". Style 21 becomes "StandFall" here, not "CutOnBand" as in SewBPCollars.
        Select Case udtStyle.CollarStyle
            Case 1, 2, 7, 16
                If udtStyleText.CollarStyleLine = "Scalloped" Then
                    sCollarStyle = "Scalloped"
                Else
                    sCollarStyle = "Shirt"
                End If
            Case 21
                sCollarStyle = "StandFall"
            Case 100
                sCollarStyle = "BowTie"
            Case Else
                sCollarStyle = Replace(udtStyleText.CollarStyle, " ", String.Empty)
        End Select

        ' The markings image and the staystitching pair come first for every style, even those
        ' that get no further images below.
        sImageName = udtImagePath.GuideSheets & "GENERAL\CollarMarkings.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, "Collar Markings")
        Call InsertImageDivider()
        Call PlaceStaystitching()

        ' Front neckline 5 uses "VNeck" variants of the closure images. For example, style 4 with
        ' closure abbreviation X gives "COLLARS\X\XVNeckShirtCollar.png" beside
        ' "MakeShirtCollar.png"; the Shirt fragment comes from the mapping above.
        Select Case udtStyle.FNeckline
            Case 5
                Select Case udtStyle.CollarStyle
                    ' These styles get no images on this neckline beyond the markings and
                    ' staystitching.
                    Case 3, 5, 9, 10, 12, 17, 18, 19, 20
                    Case 11
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sFClosure & "VNeckRibbing.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "VNeckRibbing.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    ' The sailor inset images come from the NC folder regardless of the closure.
                    Case 15
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\SailorInsetCollar1.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\SailorInsetCollar2.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case 1, 2, 4, 6, 7, 8, 13, 14, 16, 21, 31, 32, 33, 34, 100
                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & "VNeck" & sCollarStyle & "Collar.png"
                        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

                End Select

            ' Any front neckline other than 5. Styles not listed, and those with empty Cases, get
            ' only the markings and staystitching images.
            Case Else
                Select Case udtStyle.CollarStyle
                    Case 100
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    ' Styles 26 and 35 use the BP images when UClosure is 3. Closures 4 and 5
                    ' never get here, because CollarGuideSheet routes them away.
                    Case 26
                        If udtStyle.UClosure = 3 Then
                            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                            Call InsertImageDivider()
                            sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

                        Else
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\Staystitching\" & sFClosure & sFNeck & "Staystitch.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                            Call InsertImageDivider()
                            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                            Call InsertImageDivider()
                            sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        End If
                    ' Style 35 places its pair side by side, unlike style 26's stacked images.
                    Case 35
                        If udtStyle.UClosure = 3 Then
                            sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBP" & sCollarStyle & "Collar.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                            Call InsertImageDivider()
                            sImageName = udtImagePath.GuideSheets & "COLLARS\BP\BP" & sCollarStyle & "Collar.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Else
                            sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                            sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                        End If
                    ' The common side-by-side pair: a make image and a closure image, both named
                    ' from sCollarStyle.
                    Case 1, 2, 3, 4, 5, 6, 7, 8, 12, 16, 21, 29, 30, 31, 32, 33, 34
                        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                    ' Tab and Henley styles use one make image plus three numbered NC images,
                    ' whatever the closure. For style 28 the "Henley"-style fragment is whatever
                    ' the collar text gives without spaces.
                    Case 10, 28
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar1.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar2.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NC" & sCollarStyle & "Collar3.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    ' Styles 9 and 11 choose the NC make image for closures 0 and 7, matching the
                    ' closure test used in the steps.
                    Case 9, 11
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                            Case Else
                                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar.png"
                        End Select
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    ' Style 24 always uses the NC make image, and its second image sits directly
                    ' in the NC folder, with no closure prefix.
                    Case 24
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeNC" & sCollarStyle & "Collar.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\" & sCollarStyle & "Collar.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    ' The lined hood has two make images before its closure image.
                    Case 27
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar1.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollarStyle & "Collar2.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "COLLARS\" & sFClosure & "\" & sFClosure & sCollarStyle & "Collar.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    ' These collar styles place nothing on this neckline beyond the markings and
                    ' staystitching images.
                    Case 13

                    Case 14

                    Case 15

                    Case 17

                    Case 18

                    Case 19

                    Case 20

                    Case 22

                    Case 23

                    Case 25

                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Places the front and back staystitching images side by side, followed by a divider. Each
    ''' name is built from a closure folder, a style fragment and a neckline fragment. For example,
    ''' "Halter" with UClosure 0, front neckline not 12 or 100, and BClosure 0 gives
    ''' "FRONT\NC\NCHalterStraightVeeStaystitch.png" and "BACK\NC\NCHalterStraightStaystitch.png".
    ''' It overwrites the module's sImageName1 and sImageName2.
    ''' </summary>
    Friend Sub PlaceStaystitching()
        Dim sBNeck As String
        ' This local hides the module field of the same name, so the front fragment chosen here
        ' never leaks into CollarPics or the other routines.
        Dim sFNeck As String
        Dim sStyle As String = ""
        ' A few front neckline values have fixed fragments. Neckline 16 depends on the style text,
        ' falling back to "ClassicGathered"; all other values use the abbreviation helper.
        Select Case udtStyle.FNeckline
            Case 100
                sFNeck = "Pleated"
            Case 6
                sFNeck = "CurvedVee"
            Case 18
                sFNeck = "Jewel"
            Case 16
                Select Case udtStyleText.UStyle
                    Case "Shift"
                        sFNeck = "ShiftGathered"
                    Case "Dolman Chemise"
                        sFNeck = "DolmanGathered"
                    Case Else
                        sFNeck = "ClassicGathered"
                End Select
            Case Else
                sFNeck = GetGSFNeckAbbr()
        End Select
        ' Back necklines 1 and 4 have fixed fragments; other values come from the back
        ' abbreviation helper.
        Select Case udtStyle.BNeckline
            Case 1
                sBNeck = "Jewel"
            Case 4
                sBNeck = "CurvedVee"
            Case Else
                sBNeck = GetGSBNeckAbbr()
        End Select
        ' Back closure 4 replaces the back fragment with "Overlap". The style overrides below run
        ' afterwards and can replace it again; for example, "Strapped" sets "Scoop".
        If udtStyle.BClosure = 4 Then sBNeck = "Overlap"
        ' Named styles add a prefix to both images and may replace or blank the neckline
        ' fragments. Unlisted styles leave sStyle empty, so the name is just closure, neckline and
        ' "Staystitch.png".
        Select Case udtStyleText.UStyle
            Case "Sari Blouse Off Shoulder"
                sStyle = "OffShoulder"
            Case "Sari Blouse One Shoulder"
                sStyle = "OneShoulder"
                ' A one-shoulder sari blouse blanks both neckline fragments, so its images are
                ' named from the style alone, as in "NCOneShoulderStaystitch.png".
                sFNeck = String.Empty


                sBNeck = String.Empty
            Case "Off Shoulder"
                ' "Off Shoulder" and the off-shoulder sari blouse produce the same "OffShoulder"
                ' prefix. Only the sari variant keeps a neckline fragment computed differently,
                ' and here both keep theirs.
                sStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
            ' These styles drop the front neckline fragment. Their prefix is also cleared before
            ' the back image is built, so the back image uses the plain neckline name.
            Case "Criss Cross", "Wrap Dress"
                sStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
                sFNeck = String.Empty
            ' Strapped styles force a scoop fragment on both sides, regardless of the neckline
            ' fields.
            Case "Strapped"
                sStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
                sFNeck = "Scoop"
                sBNeck = "Scoop"

            Case "Sundress"
                sStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
                sBNeck = "Straight"
            ' Halter fixes both fragments: a straight vee front and a straight back.
            Case "Halter"
                sStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
                sFNeck = "StraightVee"
                sBNeck = "Straight"
            ' These styles name their images by style alone, with both neckline fragments blank.
            Case "Ballet", "Ballerina", "One Shoulder", "Shoulder Cut Out", "Tie Top"
                sStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
                sFNeck = String.Empty
                sBNeck = String.Empty
            ' Robe changes only the fragments and adds no prefix, so its images share the
            ' closure-only naming of unlisted styles.
            Case "Robe"
                sFNeck = "Robe"
                sBNeck = "Jewel"
        End Select
        ' Front necklines 12 and 100 always use the ZIP folder. Otherwise, UClosure 0 or 7 selects
        ' NC, and every other closure selects ZIP.
        Select Case udtStyle.FNeckline
            Case 12, 100
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\ZIP\ZIP" & sStyle & sFNeck & "Staystitch.png"
            Case Else

                Select Case udtStyle.UClosure
                    Case 0, 7
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\NC\NC" & sStyle & sFNeck & "Staystitch.png"
                    Case Else
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\ZIP\ZIP" & sStyle & sFNeck & "Staystitch.png"
                End Select
        End Select
        ' The prefix is cleared only for these two styles, and only after the front name is built,
        ' so their front image keeps the style prefix while the back image does not.
        If sStyle = "CrissCross" OrElse sStyle = "WrapDress" Then
            sStyle = String.Empty
        End If
        ' Back neckline 100 always uses ZIP. Otherwise only BClosure 0 selects NC, unlike the
        ' front, where 7 also counts as NC.
        Select Case udtStyle.BNeckline
            Case 100
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\ZIP\ZIP" & sStyle & sBNeck & "Staystitch.png"
            Case Else
                Select Case udtStyle.BClosure
                    Case 0
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\NC\NC" & sStyle & sBNeck & "Staystitch.png"
                    Case Else
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\ZIP\ZIP" & sStyle & sBNeck & "Staystitch.png"
                End Select
        End Select
        ' Captions are fixed as "Front" and "Back", in that order, so sImageName1 must hold the
        ' front path.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        Call InsertImageDivider()
    End Sub

End Module
