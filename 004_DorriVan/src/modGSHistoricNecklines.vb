''' <summary>
''' Generates the collar and neckline steps of a historic-garment sewing guide sheet, appending each
''' step's HTML to a body string passed by reference. HistoricCollarGuideSheet picks one collar
''' routine, first from the style name and otherwise from the collar style text; the three binding
''' routines are not reached from that dispatcher. Each routine follows the same sequence: advance
''' the shared step counter, insert an image divider and step title, open a numbered list row,
''' append the instructions, close the row, then place the illustrations. The private strings are
''' scratch values that each routine sets before it reads them, so no routine depends on values left
''' behind by another.
''' </summary>
Module modGSHistoricNecklines

    ''' <summary>
    ''' Title text for the current step; each routine assigns it immediately before
    ''' InsertStepTitleHTML reads it.
    ''' </summary>
    Private sStepTitle As String
    Private sImageName As String
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Closure abbreviation from GetGSHistoricCollarFrontClosureAbbr. It is used as both a folder
    ''' name and a file name prefix under COLLARS, so the folder and the file always share the same
    ''' prefix.
    ''' </summary>
    Private sClosure As String
    ''' <summary>
    ''' Collar name given to GetGSHistoricCollars and then spliced into both stand-collar image
    ''' paths.
    ''' </summary>
    Private sCollar As String
    ''' <summary>
    ''' Column span for every numbered list row in this module, so changing it alters the layout of
    ''' all these steps at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits at most one collar step. Specific style names take priority over the collar style. A
    ''' style that matches neither Select emits nothing and leaves sBodyText unchanged.
    ''' </summary>
    Friend Sub HistoricCollarGuideSheet(ByRef sBodyText As String)

        Select Case udtStyleText.UStyle

            Case Is = "15th Gown"

                HistoricSew15thGownCollar(sBodyText)

                ' Leaving here stops the collar-style Select below from adding a second "Sew
                ' Collar" step for the same garment.
                Exit Sub

            Case Is = "17th Early Gown 2"

                HistoricSew17thEarlyGown2Collar(sBodyText)

                Exit Sub

            ' Both style names share the detached-collar routine, which takes its image from the
            ' collar style text instead of from the style name.
            Case Is = "Egyptian Sheath", "19th Mid Gown 1"

                SewDetachedCollar(sBodyText)

                Exit Sub

            Case Is = "Surcote 4"

                SewHistoricShirtCollar(sBodyText)

                Exit Sub

            Case Else

                ' Process the collar type for other styles

        End Select

        ' Matches on the text form of the collar style. The four stand-like names share one
        ' routine, which gets its per-collar images through GetGSHistoricCollars.
        Select Case udtStyleText.CollarStyle

            Case "Stand", "Scalloped", "Peter Pan", "Sewn On Stand"

                HistoricSewStandCollar(sBodyText)

            Case "Ruffle"

                HistoricSewRuffleCollar(sBodyText)

            Case "Flat", "Round"

                HistoricSewFlatCollar(sBodyText)

            ' Any other collar text, including an empty one, produces no step.
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Shirt-style collar, reached within this module only from the Surcote 4 style. It writes one
    ''' list, then a captioned marking diagram, a divider, the staystitching illustration, and a
    ''' fixed pair of images from the MAKE and SNG folders. Those images do not depend on the
    ''' closure abbreviation.
    ''' </summary>
    Friend Sub SewHistoricShirtCollar(ByRef sBodyText As String)

        sStepTitle = "Sew Collar"
        ' The counter advances once for each step emitted, before the divider and title are
        ' written.
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
        With udtStyle

            ' Here the collar style is read from udtStyle as a number rather than from its text
            ' form. Value 4 adds the rounded-or-square center front wording to the stitching step,
            ' and every other value gets the plain wording.
            Select Case .CollarStyle

                Case Is = 4

                    AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open.  Stitch following the rounded or square center front seam as desired. Trim and clip the seam.", sBodyText)

                Case Else

                    AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open. Trim and clip the seam.", sBodyText)

            End Select
            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
            AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
            AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
            AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
            AppendNumberedListItemHTML("Baste the collar to the neck seam.", sBodyText)

        End With

        EndNumberedListRowHTML(sBodyText)

        ' The marking diagram shows the diamond and rectangle markings named in the pinning step
        ' above.
        sImageName = udtImagePath.GuideSheets & "GENERAL\CollarMarkings.png"

        PlaceImageWithCaptionAboveHTML(sImageName, "Collar Markings")

        InsertImageDivider()

        PlaceStaystitching()

        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeShirtCollar.png"
        sImageName2 = udtImagePath.GuideSheets & "COLLARS\SNG\SNGShirtCollar.png"

        ' Both images are placed side by side with empty captions.
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

    End Sub

    ''' <summary>
    ''' Ruffle collar: a collar folded lengthwise, then gathered onto the neckline with two basting
    ''' rows. A note before the list explains that the collar may stand up or fold over, depending
    ''' on the chosen width.
    ''' </summary>
    Friend Sub HistoricSewRuffleCollar(ByRef sBodyText As String)

        ' The abbreviation is fetched first because the second image path below is built from it.
        sClosure = GetGSHistoricCollarFrontClosureAbbr()

        sStepTitle = "Sew Collar"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertGSNoteHTML("Depending upon the selected collar width, this collar may be pressed so that it stands up around the neck or it may fold over at the neck seam.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, turn the collar right side out and press.", sBodyText)
        ' SetUnitTextPositions receives the same distance in two forms, 1/8 and 0.25, and its
        ' result is spliced into the sentence.
        AppendNumberedListItemHTML("Baste two rows of gathering stitches along the neck seam of the collar.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center fronts and center backs.", sBodyText)
        AppendNumberedListItemHTML("Pull up the gathering stitches to gather the collar evenly between each pinned section.", sBodyText)
        AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
        ' The seam allowances are left untrimmed here. The stand-collar, flat-collar faced branch
        ' and 17th gown routines use the same wording.
        AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        PlaceStaystitching()

        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeRuffleCollar.png"
        ' For example, with an abbreviation of SNG this path ends in
        ' COLLARS\SNG\SNGRuffleCollar.png.
        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sClosure & "\" & sClosure & "RuffleCollar.png"

        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

    End Sub

    ''' <summary>
    ''' Flat or round collar with two variants, chosen by udtStyle.NeckFinish. Each variant writes
    ''' two labelled lists.
    ''' </summary>
    Friend Sub HistoricSewFlatCollar(ByRef sBodyText As String)

        sClosure = GetGSHistoricCollarFrontClosureAbbr()

        sStepTitle = "Sew Collar"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' NeckFinish 0 writes an unfaced collar: the bottom edge of the facing is pressed up and
        ' later topstitched over the neck seam, so the collar is fully attached in this step. Any
        ' other value bastes a faced collar and tells the reader not to trim yet.
        If udtStyle.NeckFinish = 0 Then

            InsertStepLabelHTML("Prepare the Collar", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one collar piece.", sBodyText)
            AppendNumberedListItemHTML("On the collar facing, turn up the bottom edge along the seam line and trim the seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT SIDES together, pin the collar sections matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch around the collar leaving neck edge open.", sBodyText)
            AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)

            EndNumberedListRowHTML(sBodyText)

            InsertStepLabelHTML("Stitch Collar to Neck Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, center fronts, and shoulder seams.", sBodyText)
            AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
            AppendNumberedListItemHTML("Stitch the collar to the neck seam keeping the pressed edge free.", sBodyText)
            AppendNumberedListItemHTML("Trim and clip the seam allowances and press seam toward the collar.", sBodyText)
            AppendNumberedListItemHTML("Pin the pressed edge of the collar over the neck seam and top stitch close to the folded edge.", sBodyText)

            EndNumberedListRowHTML(sBodyText)

        Else

            InsertStepLabelHTML("Prepare the Collar", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
            AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open.", sBodyText)
            AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
            AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
            AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)

            EndNumberedListRowHTML(sBodyText)

            InsertStepLabelHTML("Stitch Collar to Neck Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, center fronts, and shoulder seams.", sBodyText)
            AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
            AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)

            EndNumberedListRowHTML(sBodyText)

        End If

        ' The staystitching illustration is placed after the lists in both branches.
        PlaceStaystitching()

        With udtStyle
            ' Repeats the NeckFinish test above so the images match the instructions. Value 0
            ' stacks two single images separated by a divider, and any other value places a
            ' side-by-side pair.
            If .NeckFinish = 0 Then

                sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeBPShirtCollar.png"

                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

                InsertImageDivider()

                ' For example, SNG gives COLLARS\SNG\SNGShirtCollarNoFacing.png.
                sImageName = udtImagePath.GuideSheets & "COLLARS\" & sClosure & "\" & sClosure & "ShirtCollarNoFacing.png"

                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Else

                sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeShirtCollar.png"
                sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sClosure & "\" & sClosure & "ShirtCollar.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

            End If
        End With

    End Sub

    ''' <summary>
    ''' Shared by the Stand, Scalloped, Peter Pan and Sewn On Stand collars. The instructions are
    ''' identical for all four, and only the image names differ through sCollar.
    ''' </summary>
    Friend Sub HistoricSewStandCollar(ByRef sBodyText As String)

        sClosure = GetGSHistoricCollarFrontClosureAbbr()

        ' sCollar goes through this call and is then used in both image paths. If it held Stand,
        ' the first path would end in COLLARS\MAKE\MakeStandCollar.png.
        GetGSHistoricCollars(sCollar)

        sStepTitle = "Sew Collar"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
        AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, diamond markings to center fronts, and the rectangle markings to the garment shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
        AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        PlaceStaystitching()

        sImageName1 = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & sCollar & "Collar.png"
        ' Combines the closure folder, the closure prefix and the collar name. For example, SNG
        ' and Stand give COLLARS\SNG\SNGStandCollar.png.
        sImageName2 = udtImagePath.GuideSheets & "COLLARS\" & sClosure & "\" & sClosure & sCollar & "Collar.png"

        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

    End Sub

    ''' <summary>
    ''' Bound neckline that ends in ties at the center front. It uses a fixed pair of images from
    ''' the MAKE and NC folders, with no closure lookup and no staystitching illustration.
    ''' </summary>
    Friend Sub HistoricSewBindingWithTies(ByRef sBodyText As String)

        sStepTitle = "Bound Neckline with Tie Ends"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Staystitch the neck seam through both thickeness if the garment, if lined.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the the binding along the neckline seam matching the raw edges and stitch ending at the center fronnt on each side.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press up toward the binding.", sBodyText)
        AppendNumberedListItemHTML("Fold in the raw edges on the short ends of the ties and along the long unstitched sides.", sBodyText)
        AppendNumberedListItemHTML("Pin the folded edge along the neckline stitching.", sBodyText)
        AppendNumberedListItemHTML("Topstitch the binding along each short and across the tie ends and neckline seam as shown.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The two images are stacked one above the other with a divider between them, not placed
        ' side by side.
        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeOpenBackTieCollarNoFacing.png"

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "COLLARS\NC\NCOpenBackTieCollarNoFacing.png"

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Gathered neck binding. The counter is advanced before the title is assigned here, unlike in
    ''' the other routines. This ordering has no effect, because the title is only read by
    ''' InsertStepTitleHTML.
    ''' </summary>
    Friend Sub GatheredNeckBindingCollar(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1

        sStepTitle = "Binding Collar"

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Staystitch the neckline seam.", sBodyText)

        ' UClosure 0 or 7 joins the binding into a ring, presses the join open, and folds it
        ' lengthwise, which adds three items. Any other closure adds a single item that folds the
        ' binding lengthwise and stitches the short ends.
        Select Case udtStyle.UClosure

            Case 0, 7

                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half and stitch the short ends together.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
                AppendNumberedListItemHTML("With WRONG sides together, fold the neckline binding in half lengthwise matching the long raw edges and press.", sBodyText)

            Case Else

                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the collar in half lengthwise and stitch both short ends.", sBodyText)

        End Select
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline binding to the neckline and stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances clipping the curves, if necessary.", sBodyText)

        With udtStyle

            ' FNeckline 16 leaves the binding ends open and adds a drawstring item; every other
            ' neckline stitches the ends in place. Item counts: UClosure 0 with FNeckline 16 gives
            ' 1+3+2+3 = 9 items, and UClosure 3 with FNeckline 0 gives 1+1+2+2 = 6.
            Select Case .FNeckline

                Case Is = 16

                    AppendNumberedListItemHTML("Turn the binding to the inside tucking each raw short inside the binding leaving the ends open.", sBodyText)
                    AppendNumberedListItemHTML("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)
                    AppendNumberedListItemHTML("Insert a drawstring into the binding.", sBodyText)

                Case Else

                    AppendNumberedListItemHTML("Turn the binding to the inside tucking each raw short inside the binding and stitch in place.", sBodyText)
                    AppendNumberedListItemHTML("The binding can be slip stitched, blind stitched or top stitched, as desired.", sBodyText)

            End Select

        End With

        EndNumberedListRowHTML(sBodyText)

        ' These are the same two files used by HistoricSewBindingForGathers, so renaming one file
        ' affects both steps.
        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeGatheredNeckBinding.png"

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "COLLARS\SNG\SNGGatheredNeckBinding.png"

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Binding over a gathered neckline. The list refers to basting stitches already in the
    ''' neckline and has no staystitch item, and no staystitching illustration is placed.
    ''' </summary>
    Friend Sub HistoricSewBindingForGathers(ByRef sBodyText As String)

        sStepTitle = "Sew Bound Neckline"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the binding in half lengthwise.", sBodyText)
        AppendNumberedListItemHTML("Stitch around the binding leaving the neckline edge open between the markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip to the the seam allowances at the markings.", sBodyText)
        AppendNumberedListItemHTML("Press one seam allowance to the inside between the markings.", sBodyText)
        AppendNumberedListItemHTML("Turn the binding right side out and press.", sBodyText)
        ' The neckline is gathered while it is pinned, so it is drawn up to fit the binding
        ' between the markings.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the the binding along the neckline seam matching the raw edges,  pulling up the basting stitches to gather the neckline to fit the binding between the markings.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and press up toward the binding.", sBodyText)
        AppendNumberedListItemHTML("Fold under the long remaining raw edge along the seam line and press.", sBodyText)
        AppendNumberedListItemHTML("Pin the folded edge of the binding along the neckline stitching.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The images are identical to those in GatheredNeckBindingCollar and are stacked with a
        ' divider.
        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\MakeGatheredNeckBinding.png"

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "COLLARS\SNG\SNGGatheredNeckBinding.png"

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' 15th gown collar. The right side of the collar is pinned to the wrong side of the garment
    ''' and then turned outward over the seam, the reverse of the other collar routines. A
    ''' fur-handling note comes before the list.
    ''' </summary>
    Friend Sub HistoricSew15thGownCollar(ByRef sBodyText As String)

        sStepTitle = "Sew Collar"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertGSNoteHTML("If using fur, consult additional resources on handling fur.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the collar neck seam.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing. OMIT this step if using fur.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the collar to the collar facing leaving the neck seam open.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)
        AppendNumberedListItemHTML("Pin the RIGHT side of the COLLAR to the WRONG side of the GARMENT along the neck seam.", sBodyText)
        AppendNumberedListItemHTML("Trim and finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Clip the seams at shoulder and center front markings and at center back.", sBodyText)
        AppendNumberedListItemHTML("Turn the collar to the outside of the garment over the seam allowances and press.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the center front seams below the collar.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Only the construction image is placed, with no closure variant and no staystitching
        ' illustration.
        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make15thGownCollar.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' 17th early gown 2 collar. It writes two labelled lists matching the faced branch of the flat
    ''' collar, followed by the staystitching illustration and a single construction image.
    ''' </summary>
    Friend Sub HistoricSew17thEarlyGown2Collar(ByRef sBodyText As String)

        sStepTitle = "Sew Collar"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Prepare the Collar", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the neck seam.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the collar facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the collar to the collar facing leaving the neck seam open.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the collar right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch outside edge of collar, if desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Stitch Collar to Neck Seam", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Pin the collar to the RIGHT side of the garment along the neck seam, matching center backs, center fronts, and shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Clip the garment neck seam where needed.", sBodyText)
        AppendNumberedListItemHTML("Baste the collar to the neck seam.  DO NOT trim the seam allowances at this point.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        PlaceStaystitching()

        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make17thEarlyGown2Collar.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Detached collar, finished as a separate piece with its own fastening. It has no neck seam
    ''' steps and no staystitching illustration.
    ''' </summary>
    Friend Sub SewDetachedCollar(ByRef sBodyText As String)

        sStepTitle = "Sew Collar"
        giStepCounter = giStepCounter + 1

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of one collar section. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the collar.", sBodyText)
        AppendNumberedListItemHTML("Apply lace, ruffles, or other trim to the neckline or style line edge, as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the collar facing to the collar as shown leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, clip the curves, turn right side out, and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening closed.", sBodyText)
        AppendNumberedListItemHTML("Attach buttons and buttonholes, Velcro, or hooks and eyes as desired to close the collar.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The collar style text is used unchanged, so any spaces carry into the path; Peter Pan
        ' gives COLLARS\MAKE\MakePeter PanDetachedCollar.png. This routine is chosen by style
        ' name, whatever collar style text is set.
        sImageName = udtImagePath.GuideSheets & "COLLARS\MAKE\Make" & udtStyleText.CollarStyle & "DetachedCollar.png"

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
