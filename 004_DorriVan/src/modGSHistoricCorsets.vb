''' <summary>
''' Builds the sewing-instruction part of a guide sheet for historic corsets, stays, bustiers, a
''' bra-top corset and a waist cincher. It appends HTML step titles, labels and numbered steps to
''' the caller's body text and places illustrations through shared guide-sheet helpers. Each sewing
''' routine advances the shared step counter once, stores the closure from GetCorsetClosure in a
''' module field, writes its sections in order and passes a file-name prefix to ApplyCorsetBiasTapes
''' for the common boning section. The style text in udtStyleText.UStyle selects variant steps and
''' images, and the closure text adds the back-interfacing step and picks the hooks or lacing
''' illustration placed last. ApplyCorsetBiasTapes reads the closure field for stay images, so a
''' routine must set that field before calling it.
''' </summary>
Module modGSHistoricCorsets
    ''' <summary>
    ''' Heading for the current step, set by each routine just before InsertStepTitleHTML writes it.
    ''' </summary>
    Dim sStepTitle As String
    ''' <summary>
    ''' Path of the next image to place; each routine reassigns it before every placement, so a
    ''' value is only meaningful until the following PlaceImageWithCaptionAboveHTML call.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Closure name from GetCorsetClosure. It is module-level because ApplyCorsetBiasTapes reads it
    ''' as well as the routine that set it.
    ''' </summary>
    Dim sCorsetClosure As String
    ''' <summary>
    ''' Closure illustration path, assigned only inside the hooks and lacing branches of each
    ''' closing Select and placed as the last image of a routine.
    ''' </summary>
    Dim sImageName1 As String
    ''' <summary>
    ''' Column span passed to every CreateNumberedListRowHTML call, so all numbered step rows in
    ''' this module have the same width.
    ''' </summary>
    ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes one construction sequence shared by four corset styles, which differ only in image
    ''' prefix, the optional busk pocket and whether the tabs are slit or sewn on.
    ''' </summary>
    Friend Sub SewCorset1(ByRef sBodyText As String)

        ' Image-name prefix for the style. A style outside the four cases keeps the empty string,
        ' which gives file names such as CORSETS\1.png, CORSETS\2.png and CORSETS\Boning.png.
        Dim sShortStyle As String = ""

        ' The shared counter goes up exactly once per routine, before any branching.
        modGuideSheets.giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.UStyle
        ' Read before any list is built, because the interfacing item, the closure item, the
        ' closure image and the stay boning image in ApplyCorsetBiasTapes all depend on it.
        sCorsetClosure = GetCorsetClosure()

        ' For example, "17th Corset 1" maps to "Corset4", giving Corset41.png and Corset42.png
        ' here and Corset4Boning.png through the Case Else branch of ApplyCorsetBiasTapes.
        Select Case udtStyleText.UStyle
            Case "16th Early Corset 1"
                sShortStyle = "Corset1"
            Case "16th Early Corset 2"
                sShortStyle = "Corset2"
            Case "17th Corset 1"
                sShortStyle = "Corset4"
            Case "18th Corset"
                sShortStyle = "Corset6"
        End Select

        'guidesheet directions
        InsertImageDivider()
        ' The divider is inserted before the title so this section is set apart from anything
        ' already in the body.
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'sew the sections
        InsertStepLabelHTML("Stitch the Sections", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Interfacing along the center back is listed only for "Back Hooks" and "Back Lacing";
        ' front closures start with the straps.
        Select Case sCorsetClosure
            Case "Back Hooks", "Back Lacing"
                AppendNumberedListItemHTML("Apply interfacing along the center back.", sBodyText)
        End Select
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the straps to the corset back matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
        AppendNumberedListItemHTML("Repeat to attach the straps to the lining.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch all sections together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press all seams open.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining.", sBodyText)
        AppendNumberedListItemHTML("Press all seams open.  DO NOT trim the lining seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Only "18th Corset" adds the optional busk pocket, as a separate labeled list written
        ' after the sections list is closed.
        Select Case udtStyleText.UStyle
            Case "18th Corset"
                InsertStepLabelHTML("Make the Busk Pocket - OPTIONAL", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Finish the raw edges of the busk pocket.", sBodyText)
                AppendNumberedListItemHTML("Pin the pocket to the inside of the corset as shown and stitch around the three sides leaving the top open to insert the busk.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select

        ' First construction image, for example CORSETS\Corset61.png for "18th Corset". Only a
        ' path and an empty caption are passed; the body text is not.
        sImageName = udtImagePath.GuideSheets & "CORSETS\" & sShortStyle & "1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'insert bias tapes
        InsertImageDivider()
        ' The shared bias-tape section writes its own label and ends with a divider, so the
        ' finishing label can follow it directly.
        ApplyCorsetBiasTapes(sShortStyle, sBodyText)

        'finish the corset
        InsertStepLabelHTML("Finish the Corset", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin the lining to the corset matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the corset around the entire seam line as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip the corners and curves.", sBodyText)
        AppendNumberedListItemHTML("Quilt the lining to the corset between the boning, if desired.", sBodyText)
        ' "16th Early Corset 2" forms its tabs by slitting the lower sections before binding.
        ' Every other style binds the edges first and then makes separate tabs that are stitched
        ' to the bottom.
        Select Case udtStyleText.UStyle
            Case "16th Early Corset 2"
                AppendNumberedListItemHTML("Slit the lower corset sections of the corset along the marked slit lines to create the tabs.", sBodyText)
                AppendNumberedListItemHTML("Finish all raw edges with bias binding.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Finish all raw edges with bias binding.", sBodyText)

                AppendNumberedListItemHTML("Make the desired number of tabs.  Stitch two thicknesses together and turn right side out or bind or serge around the raw edges of each tab.", sBodyText)
                AppendNumberedListItemHTML("Hand stitch, zig zag stitch or cover seam the tabs to the bottom of the corset where desired overlapping each tab slightly.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Cut off the straps to the desired length.", sBodyText)
        AppendNumberedListItemHTML("The straps can be sewn to center front, tied on, or attached to a short piece of elastic stitched to the front to allow movement.", sBodyText)


        ' The closing item and the closure image come from the same branch, so the text always
        ' matches the illustration. A closure matching neither case adds no item here.
        Select Case sCorsetClosure
            Case "Back Hooks", "Front Hooks"
                AppendNumberedListItemHTML("Attach hooks and eyes along the center seam.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\HKSLined.png"
            Case "Back Lacing", "Front Lacing"
                AppendNumberedListItemHTML("Attach eyelets down the center between the two boning tapes as shown in the illustration for suggested boning.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' The second construction image follows the finishing list, then a divider and the closure
        ' illustration close the section.
        sImageName = udtImagePath.GuideSheets & "CORSETS\" & sShortStyle & "2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        PlaceImageWithCaptionAboveHTML(sImageName1, "")

    End Sub

    ''' <summary>
    ''' Writes the steps for the late 16th-century corset with armholes, using the fixed image
    ''' prefix "Corset3" instead of a style mapping.
    ''' </summary>
    Friend Sub Sew16thLateCorset(ByRef sBodyText As String)
        ' Fixed title, without the "Sew " prefix used by most other routines.
        sStepTitle = "16th Late Corset"

        ' One counter step for this routine.
        modGuideSheets.giStepCounter += 1

        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'sew the sections
        InsertStepLabelHTML("Stitch the Sections", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Same rule as SewCorset1: interfacing only for back hooks or back lacing.
        Select Case sCorsetClosure
            Case "Back Hooks", "Back Lacing"
                AppendNumberedListItemHTML("Apply interfacing along the center back.", sBodyText)
        End Select
        ' The reinforcement stitching and clipping come before the front and side front are
        ' joined, because that seam is stitched only between the circle markings.
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the seamlines on the front and side front above and below the circle markings as shown.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowances just to the stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the side front to the front along the seamline between the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the front and side front lining sections but DO NOT trim the seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the sideseams and shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining but DO NOT trim the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' First construction image, CORSETS\Corset31.png, shown after the sections list.
        sImageName = udtImagePath.GuideSheets & "CORSETS\Corset31.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        ' The prefix "Corset3" resolves to CORSETS\Corset3Boning.png unless the style text matches
        ' one of the special cases in ApplyCorsetBiasTapes.
        ApplyCorsetBiasTapes("Corset3", sBodyText)

        InsertStepLabelHTML("Finish the Corset", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin the lining to the corset matching the raw edges and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the corset around the entire seam line as shown.  Stitch around the armholes.", sBodyText)
        AppendNumberedListItemHTML("Clip the corners and curves.", sBodyText)
        AppendNumberedListItemHTML("Quilt the lining to the corset between the boning, if desired.", sBodyText)
        AppendNumberedListItemHTML("Finish all raw edges with binding.", sBodyText)

        ' The hooks and lacing branches choose both the closing step and the closure image placed
        ' at the end.
        Select Case sCorsetClosure
            Case "Back Hooks", "Front Hooks"
                AppendNumberedListItemHTML("Attach hooks and eyes along the center seam.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\HKSLined.png"
            Case "Back Lacing", "Front Lacing"
                AppendNumberedListItemHTML("Attach eyelets down the center between the two boning tapes as shown in the illustration for suggested boning.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Final construction image, followed by a divider and the closure illustration.
        sImageName = udtImagePath.GuideSheets & "CORSETS\Corset32.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        PlaceImageWithCaptionAboveHTML(sImageName1, "")

    End Sub

    ''' <summary>
    ''' Writes the steps for the 17th-century corset with princess seams, using the image prefix
    ''' "Corset5".
    ''' </summary>
    Friend Sub SewSeventeenCorset2(ByRef sBodyText As String)

        modGuideSheets.giStepCounter += 1
        sStepTitle = "Sew 17th Corset 2"

        ' Stored for the closing Select and for ApplyCorsetBiasTapes; the first list here does not
        ' branch on it.
        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'sew the sections
        InsertStepLabelHTML("Stitch the Sections", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Unlike the other routines, this routine lists the interfacing step for every closure.
        AppendNumberedListItemHTML("Apply interfacing along the center back.", sBodyText)
        AppendNumberedListItemHTML("Stitch a row of reinforcement stitches just inside the stitching line on the front from the top of the princess seam to just below the top matching symbol.", sBodyText)
        AppendNumberedListItemHTML("Clip along the curve just to the stitching line but not through it.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the side front along the princess seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Trim seams, clip curves, and press seams open.", sBodyText)
        AppendNumberedListItemHTML("Repeat to stitch the side back to the back.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim seams, clip curves, and press seams open.", sBodyText)
        AppendNumberedListItemHTML("Repeat the above steps to create the lining but DO NOT trim the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Corset51.png and Corset52.png are both placed before the bias-tape section, separated by
        ' a divider.
        sImageName = udtImagePath.GuideSheets & "CORSETS\Corset51.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "CORSETS\Corset52.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        ' No divider comes before this call, so the bias-tape label follows the second image
        ' directly.
        ApplyCorsetBiasTapes("Corset5", sBodyText)

        InsertStepLabelHTML("Finish the Corset", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin the lining to the corset matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the corset around the entire seam line as shown.  Stitch around the armholes.", sBodyText)
        AppendNumberedListItemHTML("Quilt the lining to the corset between the boning, if desired.", sBodyText)
        AppendNumberedListItemHTML("Finish all raw edges with bias binding.", sBodyText)

        ' The closure branch adds the matching step and sets the closure image path.
        Select Case sCorsetClosure
            Case "Back Hooks", "Front Hooks"
                AppendNumberedListItemHTML("Attach hooks and eyes along the center seam.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\HKSLined.png"
            Case "Back Lacing", "Front Lacing"
                AppendNumberedListItemHTML("Attach eyelets down the center between the two boning tapes as shown in the illustration for suggested boning.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Corset53.png shows the finished corset, then a divider and the closure image follow.
        sImageName = udtImagePath.GuideSheets & "CORSETS\Corset53.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        PlaceImageWithCaptionAboveHTML(sImageName1, "")

    End Sub

    ''' <summary>
    ''' Writes the bra-top corset in four labeled stages: bra cups, corset body, bias tapes, then
    ''' underwire channel and finishing, each followed by its own image.
    ''' </summary>
    Friend Sub SewBraTopCorset(ByRef sBodyText As String)
        modGuideSheets.giStepCounter += 1
        ' The title comes from the style text, so this routine serves more than one style,
        ' including the "Underwire Bra" style tested below.
        sStepTitle = "Sew " & udtStyleText.UStyle

        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'assemble bra section
        InsertStepLabelHTML("Assemble Bra Cups", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The back-closure interfacing rule is applied in the first list.
        Select Case sCorsetClosure
            Case "Back Hooks", "Back Lacing"
                AppendNumberedListItemHTML("Apply interfacing along the center back.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Staystitch the upper and lower edges of the upper bra cup.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lower bra cup sections.", sBodyText)
        AppendNumberedListItemHTML("Press the seams open and top stitch on each side of the stitching line.", sBodyText)
        AppendNumberedListItemHTML("WiTH RIGHT sides together, stitch the upper bra cup to the lower bra cup.", sBodyText)
        AppendNumberedListItemHTML("Press the seams open and top stitch on each side of the stitching line.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' BraTopCorset1.png through BraTopCorset4.png follow the four stages in order.
        sImageName = udtImagePath.GuideSheets & "CORSETS\BraTopCorset1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'assemble corset
        InsertImageDivider()
        InsertStepLabelHTML("Assemble the Corset", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the corset front sections together.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the corset back sections together.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bra cup to the corset front.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip curves and press the seams up.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "CORSETS\BraTopCorset2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'apply bias tapes
        InsertImageDivider()
        ' The prefix "BraTopCorset" gives CORSETS\BraTopCorsetBoning.png through the Case Else
        ' branch of ApplyCorsetBiasTapes.
        ApplyCorsetBiasTapes("BraTopCorset", sBodyText)

        InsertStepLabelHTML("Attach the Underwires", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Each measurement goes to SetUnitTextPositions as a pair of values in two unit forms,
        ' here "1" and "2.5", and the returned text is spliced into the sentence. The later
        ' underwire steps use the pair "1/2" and "1.25".
        AppendNumberedListItemHTML("Measure around the cup seam from the center front to the underarm seam to determine how much underwire channel you need.  Add " & SetUnitTextPositions("1", "2.5") & " to this measurement.", sBodyText)
        AppendNumberedListItemHTML("Working from the WRONG side of the bra, stitch the underwire channel on the inside of the bra cup along the bra cup seam line through both seam allowances being careful not to stitch through the bra fashion fabric.", sBodyText)
        AppendNumberedListItemHTML("The underwire channel should hang over the top of the center front for about " & SetUnitTextPositions("1/2", "1.25") & ".  This overhang will be turned back and stitched to prevent the wire from poking out from the top of the underwire channel.", sBodyText)
        AppendNumberedListItemHTML("The underwire channel should end about " & SetUnitTextPositions("1/2", "1.25") & " short at the underarm.  The raw edge at the underarm will be covered by the elastic stitched along the top of the seam.", sBodyText)
        AppendNumberedListItemHTML("Stitch very close the inner edge of the casing pulling it taut as you sew to help it roll to the inside when finished.", sBodyText)
        AppendNumberedListItemHTML("Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        AppendNumberedListItemHTML("Trim the bra cup seam allowances close to the stitching.", sBodyText)
        AppendNumberedListItemHTML("Press the underwire channel and seam allowances to the inside of the bra cups.", sBodyText)
        AppendNumberedListItemHTML("On the RIGHT side of the bra, topstitch along the cup seam line as close to the stitching line as possible.  Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        AppendNumberedListItemHTML("On the WRONG side of the bra, topstitch along the outside edge of the underwire channel.  Stop stitching about " & SetUnitTextPositions("1/2", "1.25") & " below the top of the center front.", sBodyText)
        ' Only the "Underwire Bra" style gets the wire-insertion step; other styles get the
        ' channel without it.
        If udtStyleText.UStyle = "Underwire Bra" Then
            AppendNumberedListItemHTML("Insert the underarm tip of the wire into the channel.  Most wires have a colored tip the designates the center front of the wire.", sBodyText)
        End If
        AppendNumberedListItemHTML("Finish the raw edges of the underwire casing at center front, as desired.  The raw edges can be turned and stitched or simply finished with a short straight stitches across the ends if the channel fabric is thick.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "CORSETS\BraTopCorset3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'finish corset
        InsertImageDivider()
        InsertStepLabelHTML("Finish the Corset", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideaseams.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining patterns.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press ALL seams open. DO NOT trim lining seam allowances", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin the lining to the garment matching the raw edges on all sides and baste around the entire corset to secure.", sBodyText)
        AppendNumberedListItemHTML("Bind all raw edges with bias tape.", sBodyText)

        ' Hooks or lacing are added after the edges are bound, and the matching closure image path
        ' is set.
        Select Case sCorsetClosure
            Case "Back Hooks", "Front Hooks"
                AppendNumberedListItemHTML("Attach hooks and eyes along the center seam.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\HKSLined.png"
            Case "Back Lacing", "Front Lacing"
                AppendNumberedListItemHTML("Attach eyelets down the center between the two boning tapes as shown in the illustration for suggested boning.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Last construction image, followed by a divider and the closure illustration.
        sImageName = udtImagePath.GuideSheets & "CORSETS\BraTopCorset4.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        PlaceImageWithCaptionAboveHTML(sImageName1, "")

    End Sub

    ''' <summary>
    ''' Writes the PMB bustier, whose lining is sewn right sides together and turned around a
    ''' zipper, with no hooks or lacing step and no closure image.
    ''' </summary>
    Friend Sub SewPMBBustier(ByRef sBodyText As String)


        sStepTitle = "Sew " & udtStyleText.UStyle
        modGuideSheets.giStepCounter += 1
        ' Stored for ApplyCorsetBiasTapes. This routine itself branches only on udtStyle.UClosure.
        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        ' When UClosure equals 3, a note says that the separating zipper is shown at center back
        ' and that center-front steps are the same.
        If udtStyle.UClosure = 3 Then InsertGSNoteHTML("The separating zipper is shown in the center back seam.  Steps to complete the bustier with a center front zipper are identical.", sBodyText)

        'sew the basic parts
        InsertStepLabelHTML("Stitch the Sections", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bustier front sections together.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bustier back sections together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip curves and press the seams open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideaseams.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining patterns.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press ALL seams open. DO NOT trim lining seam allowances.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' BustierPMB1.png shows the joined sections before boning.
        sImageName = udtImagePath.GuideSheets & "CORSETS\" & "BustierPMB1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'insert bias tapes
        InsertImageDivider()
        ' With style text "Bustier" this resolves to CORSETS\BustierPMBBoning.png; any other style
        ' text falls to CORSETS\PMBBoning.png.
        ApplyCorsetBiasTapes("PMB", sBodyText)

        'finish bustier
        InsertStepLabelHTML("Finish the Bustier", sBodyText)
        ' The lining is stitched only along the top and bottom so the center seams stay open for
        ' the zipper, then it is turned and topstitched rather than bound.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lining to the garment matching the raw edges on all sides.", sBodyText)
        AppendNumberedListItemHTML("Turn the seam allowances in along the zipper tape and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the top and bottom of the bustier to secure leaving the center seams open.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, clip the curves and turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Turn in the seam allowances along the zipper and top stitch to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' BustierPMB2.png is the last image of this routine; no divider or closure image follows.
        sImageName = udtImagePath.GuideSheets & "CORSETS\" & "BustierPMB2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub


    ''' <summary>
    ''' Writes the PMV bustier: the same section joining as the PMB version, but with basted, bound
    ''' edges and hooks or lacing.
    ''' </summary>
    Friend Sub SewPMVBustier(ByRef sBodyText As String)

        sStepTitle = "Sew " & udtStyleText.UStyle
        modGuideSheets.giStepCounter += 1
        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'sew the sections
        InsertStepLabelHTML("Stitch the Sections", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Interfacing is listed only for back closures.
        Select Case sCorsetClosure
            Case "Back Hooks", "Back Lacing"
                AppendNumberedListItemHTML("Apply interfacing along the center back.", sBodyText)
        End Select
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the corset front sections together.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the corset back sections together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip curves and press the seams open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideaseams.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining patterns.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press ALL seams open. DO NOT trim lining seam allowances.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "CORSETS\" & "BustierPMV1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'insert bias tapes
        InsertImageDivider()
        ' With style text "Bustier" the boning image is CORSETS\BustierPMVBoning.png.
        ApplyCorsetBiasTapes("PMV", sBodyText)

        'finish bustier
        InsertStepLabelHTML("Finish the Bustier", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin the lining to the garment matching the raw edges on all sides and baste around the entire bustier to secure.", sBodyText)
        AppendNumberedListItemHTML("Bind all raw edges with bias tape.", sBodyText)

        ' The closure branch adds the closing step and sets the closure image placed last.
        Select Case sCorsetClosure
            Case "Back Hooks", "Front Hooks"
                AppendNumberedListItemHTML("Attach hooks and eyes along the center seam.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\HKSLined.png"
            Case "Back Lacing", "Front Lacing"
                AppendNumberedListItemHTML("Attach eyelets down the center between the two boning tapes as shown in the illustration for suggested boning.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Final construction image, followed by a divider and the closure illustration.
        sImageName = udtImagePath.GuideSheets & "CORSETS\" & "BustierPMV2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        PlaceImageWithCaptionAboveHTML(sImageName1, "")

    End Sub

    ''' <summary>
    ''' Writes the Renaissance stay, which has no section-joining list and goes from the title
    ''' straight to boning, finishing, tabs and closure.
    ''' </summary>
    Friend Sub HistoricSewRenaissanceStay(ByRef sBodyText As String)

        ' Holds "SewnOn" or stays empty. It controls both the tab steps and which finished image
        ' is shown.
        Dim sSewMethod As String = ""

        ' CorsetTabs equal to 1 with any style, or the "Corset Stay 1" style with any tab setting,
        ' gives "SewnOn"; otherwise the tab steps are left out and RenaissanceStay2.png is shown.
        If udtStyle.CorsetTabs = 1 Or udtStyleText.UStyle = "Corset Stay 1" Then
            sSewMethod = "SewnOn"
        End If

        modGuideSheets.giStepCounter += 1
        sStepTitle = "Sew Renaissance Stay"
        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        ' The bias-tape section follows the title with no divider. For stay styles its boning
        ' image is chosen from the closure, not from the prefix passed.
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'insert bias tapes
        ApplyCorsetBiasTapes("RenaissanceStay", sBodyText)

        'finish corset
        InsertStepLabelHTML("Finish the Stay", sBodyText)
        ' The finishing list binds the edges, adds tabs when they are sewn on, then adds the
        ' closure step.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin the lining to the stay matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Finish all raw edges with bias binding.", sBodyText)
        ' Tabs are made and stitched on only for the sewn-on method.
        If sSewMethod = "SewnOn" Then
            AppendNumberedListItemHTML("Make the desired number of tabs.  Stitch two thicknesses together and turn right side out or bind or serge around the raw edges of each tab.", sBodyText)
            AppendNumberedListItemHTML("Hand stitch, zig zag stitch or cover seam the tabs to the bottom of the stay where desired.", sBodyText)
        End If

        ' The closure branch sets the matching item and the closure image path.
        Select Case sCorsetClosure
            Case "Back Hooks", "Front Hooks"
                AppendNumberedListItemHTML("Attach hooks and eyes along the center seam.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\HKSLined.png"
            Case "Back Lacing", "Front Lacing"
                AppendNumberedListItemHTML("Attach eyelets down the center between the two boning tapes as shown in the illustration for suggested boning.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' RenaissanceStay1.png shows the sewn-on tabs; RenaissanceStay2.png is used in every other
        ' case.
        If sSewMethod = "SewnOn" Then
            sImageName = udtImagePath.GuideSheets & "CORSETS\RenaissanceStay1.png"
        Else
            sImageName = udtImagePath.GuideSheets & "CORSETS\RenaissanceStay2.png"
        End If
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        PlaceImageWithCaptionAboveHTML(sImageName1, "")

    End Sub

    ''' <summary>
    ''' Writes the waist cincher: sections are joined, then bias tapes, then lining, binding and
    ''' closure.
    ''' </summary>
    Friend Sub HistoricSewWaistCincher(ByRef sBodyText As String)

        sStepTitle = "Sew Waist Cincher"
        modGuideSheets.giStepCounter += 1
        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'assemble cincher
        InsertStepLabelHTML("Assemble the Waist Cincher", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Interfacing is listed only for back closures.
        Select Case sCorsetClosure
            Case "Back Hooks", "Back Lacing"
                AppendNumberedListItemHTML("Apply interfacing along the center back.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch all sections together.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press all seams open.", sBodyText)
        AppendNumberedListItemHTML("Repeat for the lining.", sBodyText)
        AppendNumberedListItemHTML("Press all seams open.  DO NOT trim the lining seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "CORSETS\WaistCincher1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        'insert bias tapes
        InsertImageDivider()
        ' "WaistCincher" gives CORSETS\WaistCincherBoning.png unless the style text matches a
        ' special case in ApplyCorsetBiasTapes.
        ApplyCorsetBiasTapes("WaistCincher", sBodyText)

        'finish corset
        InsertStepLabelHTML("Finish the Corset", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, pin the lining to the corset matching the raw edges.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining to the corset around the entire seam line as shown.", sBodyText)
        AppendNumberedListItemHTML("Quilt the lining to the corset between the boning, if desired.", sBodyText)
        AppendNumberedListItemHTML("Finish all raw edges with bias binding.", sBodyText)

        ' The closure branch sets the closing step and the closure image path.
        Select Case sCorsetClosure
            Case "Back Hooks", "Front Hooks"
                AppendNumberedListItemHTML("Attach hooks and eyes along the center seam.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\HKSLined.png"
            Case "Back Lacing", "Front Lacing"
                AppendNumberedListItemHTML("Attach eyelets down the center between the two boning tapes as shown in the illustration for suggested boning.", sBodyText)
                sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Final construction image, followed by a divider and the closure illustration.
        sImageName = udtImagePath.GuideSheets & "CORSETS\WaistCincher2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        PlaceImageWithCaptionAboveHTML(sImageName1, "")

    End Sub

    ''' <summary>
    ''' Writes the short Bliaut corset sequence: side seams, bias tapes, then lining and edge
    ''' finish, with a single image at the end.
    ''' </summary>
    Friend Sub HistoricSewBliautCorset(ByRef sBodyText As String)

        sStepTitle = "Sew Bliaut Corset"
        modGuideSheets.giStepCounter += 1
        ' Stored for ApplyCorsetBiasTapes; this routine has no closure-specific step or closure
        ' image.
        sCorsetClosure = GetCorsetClosure()

        'guidesheet directions
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'stitch the sections
        InsertStepLabelHTML("Stitch Sections", sBodyText)
        ' No image or divider follows this list, so the bias-tape label comes right after it.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back at the sideaseams.", sBodyText)
        AppendNumberedListItemHTML("Clip curves and press the seams open.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        'insert bias tapes
        ApplyCorsetBiasTapes("BliautCorset", sBodyText)

        'finish corset
        InsertStepLabelHTML("Finish the Corset", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Attach lining to the remaining raw edges and bind or clean finish as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        ' BliautCorset2.png is the only construction image this routine places.
        sImageName = udtImagePath.GuideSheets & "CORSETS\BliautCorset2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub


    ''' <summary>
    ''' Writes the common boning section used by every sewing routine. sStyle is only a file-name
    ''' prefix; the naming scheme is chosen from udtStyleText.UStyle, and the stay scheme reads
    ''' sCorsetClosure, which the caller must already have set.
    ''' </summary>
    Friend Sub ApplyCorsetBiasTapes(sStyle As String, ByRef sBodyText As String)

        InsertStepLabelHTML("Apply Bias Tapes", sBodyText)
        ' This note is written for every style, before any style-specific note.
        InsertGSNoteHTML("Boning will not be shown in construction illustrations for clarity purposes.", sBodyText)

        ' Only "18th Corset" gets the extra note about horizontal bones.
        Select Case udtStyleText.UStyle
            Case "18th Corset"
                InsertGSNoteHTML("For later period corsets, two to five horizontal bones can be added as shown.  Attach the bias tapes for the horizontal bones on a separate piece of fabric.  Stitch the fabric section to the corset stretching the body of the corset when stitching to create the rounded shape.", sBodyText)
        End Select

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing, interlining, or other stiffener to the WRONG side of each lining section, as desired.", sBodyText)
        AppendNumberedListItemHTML("Cut and apply the bias tapes as shown to the WRONG side of the lining.  The number and placement of the bones will depend upon the size of the corset and the desired shaping.  See the illustration on suggested boning locations.", sBodyText)
        ' The cut-length difference is given as the pair "3/8" and "1" in two unit forms.
        AppendNumberedListItemHTML("Cut the boning " & SetUnitTextPositions("3/8", "1") & " shorter than the tape and insert into each casing.", sBodyText)
        AppendNumberedListItemHTML("Using a zipper or piping foot, stitch across the end of each tape close to the boning to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The branch depends on the global style text, not on sStyle. For example, style "Bustier"
        ' with prefix "PMV" gives CORSETS\BustierPMVBoning.png.
        Select Case udtStyleText.UStyle
            Case "Bustier"
                sImageName = udtImagePath.GuideSheets & "CORSETS\Bustier" & sStyle & "Boning.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "suggested boning locations")
            ' The three stay styles ignore sStyle. The closure has its spaces removed, so "Back
            ' Lacing" gives CORSETS\RenaissanceStayBoningBackLacing.png.
            Case "Renaissance Stay", "Corset Stay 1", "Corset Stay 2"
                sImageName = udtImagePath.GuideSheets & "CORSETS\" & "RenaissanceStayBoning" & Replace(sCorsetClosure, " ", "") & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName, "suggested boning locations")
            ' "18th Corset" gets two boning images separated by a divider. With prefix "Corset6"
            ' they are Corset6Boning1.png and Corset6Boning2.png.
            Case "18th Corset"
                sImageName = udtImagePath.GuideSheets & "CORSETS\" & sStyle & "Boning1.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "suggested boning locations")
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "CORSETS\" & sStyle & "Boning2.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "suggested boning locations")
            ' Every other style uses the prefix directly, for example "Corset3" gives
            ' CORSETS\Corset3Boning.png.
            Case Else
                sImageName = udtImagePath.GuideSheets & "CORSETS\" & sStyle & "Boning.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "suggested boning locations")
        End Select
        ' The closing divider separates this section from the next step label written by the
        ' caller.
        InsertImageDivider()

    End Sub

End Module
