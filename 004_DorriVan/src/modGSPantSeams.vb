''' <summary>
''' Appends HTML guide-sheet instructions for sewing the center, side and inseam seams of pants to a
''' body-text string passed by reference. The wording and pictures are chosen from the global style,
''' closure, pocket, waist, gusset and setting records. SewPantCenterSeams and SewPantsSideseams are
''' the entry points. The side-seam entry routes closure-specific cases to
''' PantSideClosuresSideseams, and the inseam text comes from either SewPantInseams or
''' SewPantInseamsOnly. When gbSmallPatterns is set, both entry points hand off to the WTD variants,
''' and each step emitted here raises giStepCounter once before its divider and title.
''' </summary>
Module modGSPantSeams
    ''' <summary>
    ''' Scratch strings that are overwritten on each call; they hold the current step title and
    ''' image paths, and nothing reads them across calls.
    ''' </summary>
    Private sImageName, sImageName1, sImageName2, sStepTitle As String
    ''' <summary>
    ''' Column span passed to every numbered-list row this module opens.
    ''' </summary>
    ReadOnly sColSpan As String = "3"

#Region "Seams"
#Region "Center Seams"
    ''' <summary>
    ''' Writes the center-front and center-back seam step, then places the matching pictures. The
    ''' front list is omitted for Wrap Over styles and for closures 8 and 9, while the back list is
    ''' written whenever the full-size path is taken. Zipper wording replaces the plain seam text
    ''' only for closure 3 on the front and closure 6 on the back.
    ''' </summary>
    Friend Sub SewPantCenterSeams(ByRef sBodyText As String)
        Dim sFrontImageName As String = ""
        Dim sBackImageName As String = ""
        ' Style name is read before any branching because it becomes part of every image file name
        ' built at the end.
        Dim sStyleName As String = GetGSPantsCentersStyle()

        ' Small patterns return before the step counter moves, so the WTD routine handles the
        ' numbering in that case.
        If gbSmallPatterns Then
            'Quarter Sections
            SewWTDPantCenterSeams(sBodyText)
            Exit Sub
        End If

        ' Supplies the front and back prefixes that lead the center-seam image file names built at
        ' the end of this routine.
        GetGSPantsCFClosureAbbr(sFrontImageName, sBackImageName)

        'Step 28: Center Seams
        giStepCounter = giStepCounter + 1
        ' The counter is raised just above, ahead of the title, so this step takes exactly one
        ' number.
        sStepTitle = "Center Seams"
        ' Every step appends its HTML in the same order: divider, then title, then one or more
        ' labelled numbered lists.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Wrap Over styles leave the front seam to the closure step, so no front list is written
        ' here.
        Select Case udtStyleText.LStyle
            Case "Wrap Over"
                'skip - handled in Sew Closure
            Case Else
                Select Case udtStyle.LClosure
                    ' Closures 8 and 9 get no front seam text here; the same two values later
                    ' limit the pictures to the back view.
                    Case 8, 9
                        'Center Front Fly Shield or Center Front Fly Placket
                    Case Else
                        InsertStepLabelHTML("Sew Center Front Seam", sBodyText)
                        ' Each CreateNumberedListRowHTML here is paired with
                        ' EndNumberedListRowHTML after the items are appended, so the items must
                        ' stay between the two calls.
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        Select Case udtStyle.LClosure
                            ' Closure 3 puts the zipper in the center front, so the seam is
                            ' stitched only up to the zipper mark and basted from there to the
                            ' waist.
                            Case 3
                                AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, pin the fronts together at center front seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                            Case Else
                                ' Without a front zipper, the seam is stitched in full from the
                                ' crotch point to the waist.
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the crotch point to the waistline.", sBodyText)
                                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                        End Select
                        EndNumberedListRowHTML(sBodyText)
                End Select
        End Select

        InsertStepLabelHTML("Sew Center Back Seam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Closure 6 is the center back zipper; its wording mirrors the front zipper text with back
        ' in place of front.
        Select Case udtStyle.LClosure
            Case 6 'Center Back Zipper
                AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the backs together at center back seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
            Case Else
                ' A plain back seam is stitched full length from the crotch point to the waist.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the backs together at the center back seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)
        'Modified 8/1/23 TFS# 61474
        If udtSetting.ZipperType = 2 Then
            If sStyleName = "Classic" Or sStyleName = "Yoked" Then
                'Keep the style
            Else
                sStyleName = "Classic"
            End If
        End If
        ' Closures 8 and 9, or a closure label of Fly Front, show only the back picture.
        If (udtStyle.LClosure = 8) Or (udtStyle.LClosure = 9) Or (udtStyleText.LClosure = "Fly Front") Then
            ' The path is the GuideSheets folder, the fixed CENTERS subfolder, the back prefix,
            ' the style name and CB.png; with style Yoked it ends in YokedCB.png.
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & sBackImageName & sStyleName & "CB.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Back")
        Else
            Select Case udtStyleText.LStyle
                Case "Wrap Over"
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & sBackImageName & sStyleName & "CB.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "Back")
                Case Else
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & sFrontImageName & sStyleName & "CF.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\" & sBackImageName & sStyleName & "CB.png"
                    ' Both views are placed side by side with Front and Back captions; the image
                    ' calls are not given sBodyText.
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            End Select
        End If
    End Sub

#End Region

#Region "Panel & Side Seams & Inseam"
    ''' <summary>
    ''' Routes the side-seam step by style, pocket and closure, and the order of the checks matters.
    ''' The no-sideseam and panel styles are checked before gbSmallPatterns, so they get the
    ''' inseam-only step even for small patterns. Pocket 3 and the side closures are checked after
    ''' it, and only the remaining cases reach the general sideseam and inseam step below.
    ''' </summary>
    Friend Sub SewPantsSideseams(ByRef sBodyText As String)
        'Added 7/19/23 - No Sideseams, Panel styles and Boyfriend jeans TFS# 60808
        Select Case udtStyleText.LStyle
            ' These styles have no ordinary sideseam to sew, so only an inseam step and the
            ' pictures are produced.
            Case "No Sideseam", "No Ss Boyfriend", "Panel", "Side Panel"
                SewPantInseamsOnly(sBodyText)
                PantSideseamPics()
                Exit Sub
        End Select

        If gbSmallPatterns Then
            'sew WTD
            SewWTDPantSideClosuresSideseams(sBodyText)
            Exit Sub
        End If
        'Modified 9/4/24 TFS# 32371 MD-1212
        If udtStyle.LPocket = 3 Then
            ' Pocket value 3 also yields the inseam-only step, but only when small patterns are
            ' off, because this check sits after the WTD hand-off.
            SewPantInseamsOnly(sBodyText)
            PantSideseamPics()
            Exit Sub
        End If
        'Modified 8/28/24 MD-1134
        If udtStyleText.LStyle = "Side Placket" Then
            ' Side Placket is routed before the closure check, so it takes this path even when the
            ' closure is 7, 11 or 13.
            PantSideClosuresSideseams(sBodyText)
            Exit Sub
        End If

        Select Case udtStyle.LClosure
            ' Side zipper (7), side back zipper (11) and side gusset (13) need closure-specific
            ' sideseam wording.
            Case 7, 11, 13
                PantSideClosuresSideseams(sBodyText)
                Exit Sub
        End Select

        'Step 29: Side Seams & Inseam
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Sideseams and Inseam"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Side Panel", "Panel"
                'Added 6/20/23 -  TFS# 57795
                InsertStepLabelHTML("Sew Panel Seams", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front sideseam to the panel seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the back sideseam to the panel seam.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press panel seams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case "No Sideseam"
                ' Waist value 3 skips the sideseam dart list, so only the inseam text follows in
                ' this step.
                If udtStyle.LWaist <> 3 Then
                    InsertStepLabelHTML("Sew Sideseams", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the darts in the sideseams.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press darts.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                End If
            Case "No Ss Boyfriend"
            Case Else
                ' Standard case: the front and back are joined along both sideseams from hem to
                ' waist, matching symbols and hiplines.
                InsertStepLabelHTML("Sew Sideseams", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols and hiplines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' Inseam text is appended as a labelled list inside this same step, so no further step
        ' number is used; the pictures follow last.
        SewPantInseams(sBodyText)
        PantSideseamPics()
    End Sub

    ''' <summary>
    ''' Writes the sideseam and inseam step for side openings. Side Placket is handled first and
    ''' returns after its own pictures. Otherwise closures 11, 13 and 7 each write their sideseam
    ''' list and the shared inseam list, and the pictures come at the end. SewPantsSideseams sends
    ''' only Side Placket and these three closures here.
    ''' </summary>
    Friend Sub PantSideClosuresSideseams(ByRef sBodyText As String)
        ' Repeats the small-pattern check so that direct callers also get the WTD version; this
        ' returns before the step counter changes.
        If gbSmallPatterns Then
            'sew WTD
            SewWTDPantSideClosuresSideseams(sBodyText)
            Exit Sub
        End If

        'Step 29 : Sew Sideseams and Inseam
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Sideseams and Inseam"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Side Placket finishes the sideseam edges as plackets with fasteners, so the list has no
        ' step that stitches front to back.
        If udtStyleText.LStyle = "Side Placket" Then
            'Modified 8/28/24 MD-1134
            InsertStepLabelHTML("Sew Sideseams", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Interface the placket sections, if desired.", sBodyText)
            AppendNumberedListItemHTML("Turn under the seam allowances on each side of the front and back and press.  Trim the seam allowances to one half the width.", sBodyText)
            AppendNumberedListItemHTML("Fold each side of the seam along the marked foldlines encasing the raw edges and press.", sBodyText)
            AppendNumberedListItemHTML("Top stitch close to the folded edge.", sBodyText)
            AppendNumberedListItemHTML("Attach snaps, buttons, snap tape, or hook and loop tape as desired.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            SewPantInseams(sBodyText)
            PantSideseamPics()
            ' Exits here so PantSideseamPics runs once for this branch and not again at the end.
            Exit Sub
        Else


            Select Case udtStyle.LClosure
                ' The placket is finished first, then the sideseam is stitched only from hem to
                ' hipline and clipped there, leaving the placket opening above.
                Case 11 'Side Back Zipper
                    InsertStepLabelHTML("Sew Sideseams", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Interface the placket sections, if desired.", sBodyText)
                    AppendNumberedListItemHTML("Turn under the seam allowance on the front and back placket and press.  Trim the seam allowances to one half the width.", sBodyText)
                    AppendNumberedListItemHTML("Fold each side of the seam along the marked foldlines encasing the raw edges and press.", sBodyText)
                    AppendNumberedListItemHTML("Top stitch close to the folded edge.", sBodyText)
                    AppendNumberedListItemHTML("Attach snaps, buttons, snap tape, or hook and loop tape as desired.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK along the sideseams matching marking symbols and hiplines.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seamline from the hem to the marked hipline and back stitch.  Repeat for the other sideseam if desired or trim off the placket.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance at the hipline.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the sideseams.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                    SewPantInseams(sBodyText)
                Case 13 'Side Gusset
                    InsertStepLabelHTML("Sew Sideseams", sBodyText)
                    ' The note is written before the list row opens, so it appears above the
                    ' numbered items.
                    InsertGSNoteHTML("A side gusset can be sewn to both sideseams or just one sideseam, as desired.", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols and hiplines.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seamline from the hem to the side gusset marking at the hipline back stitching to secure.  Repeat for the other sideseam, if desired.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance at the gusset marking.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press sideseams open.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                    SewPantInseams(sBodyText)
                Case 7 'Side Zipper
                    ' With ZipperType 2, only the RIGHT sideseam is sewn now, and the note says
                    ' the LEFT one follows the zipper. Otherwise the LEFT seam is stitched to the
                    ' zipper mark and basted above it, and the RIGHT one is stitched full length.
                    If udtSetting.ZipperType = 2 Then
                        InsertStepLabelHTML("Sew Sideseams", sBodyText)
                        InsertGSNoteHTML("The LEFT sideseam is stitched after the zipper is inserted.", sBodyText)
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Stitch the RIGHT sideseams along the seamline from the hem to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    Else
                        InsertStepLabelHTML("Sew Sideseams", sBodyText)
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the LEFT sideseam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back along the LEFT sideseam matching marking symbols and hiplines.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                        AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                        AppendNumberedListItemHTML("Press the LEFT sideseam open.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline on the RIGHT sideseam.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    End If
                    SewPantInseams(sBodyText)
            End Select
        End If
        ' Reached by closures 11, 13 and 7 after their inseam lists, giving one set of pictures
        ' for the step.
        PantSideseamPics()
    End Sub

    ''' <summary>
    ''' A standalone inseam step with its own number, divider and title, used when no sideseam list
    ''' is written. Unlike SewPantInseams, it adds no Sew Inseam label.
    ''' </summary>
    Private Sub SewPantInseamsOnly(ByRef sBodyText As String)
        'Added 7/19/23 - No Sideseams, Panel styles and Boyfriend jeans TFS# 60808
        'Step 27: Sew Inseam
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Inseam"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' When PantGusset is True, each leg's inseam stops at the filled circle so the gusset can
        ' be set into the opening; when False, the full inseam is stitched from crotch point to
        ' hem.
        Select Case udtStyle.PantGusset
            Case True
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams and the filled circle markings as shown below.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the hemline to the filled circle marking and repeat for the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Open out the inseam and insert the gusset matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch in place and stitch again 1/8 inch out from the seam line to reinforce the gusset.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seams open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case False
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Appends only a Sew Inseam label and list without touching giStepCounter, so it must be
    ''' called inside a step a caller has already opened. The list wording matches
    ''' SewPantInseamsOnly item for item.
    ''' </summary>
    Friend Sub SewPantInseams(ByRef sBodyText As String)
        InsertStepLabelHTML("Sew Inseam", sBodyText)

        Select Case udtStyle.PantGusset
            Case True
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                ' In the gusset case, stitching runs from hem to circle, the reverse of the plain
                ' case, which runs from crotch point to hem.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams and the filled circle markings as shown below.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the hemline to the filled circle marking and repeat for the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Open out the inseam and insert the gusset matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch in place and stitch again 1/8 inch out from the seam line to reinforce the gusset.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seams open.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case False
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back along the inseams matching the crotch seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch from the crotch point to the hemline and repeat for the other pant leg.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select
    End Sub

#End Region
#End Region
End Module
