' Builds the sewing step of a guide sheet for each skirt style in the PMB06 collection, appending
' a titled step with a numbered instruction list to the caller's body text and then placing one or
' two illustrations from the PMB06 or GLOSSARY image folders. Every sub follows the same order:
' raise the global step counter, insert a divider and a title made from udtStyleText.LStyle, open
' a numbered-list row, append the items, close the row, then place the image. The style name
' selects the instruction variants and image files, and in two subs so does the lower side closure
' abbreviation. The module fields are scratch values that each sub assigns before it reads them.
Imports DorriVan.modHTML
Imports DorriVan.modGSHTML
Imports DorriVan.modGSFunctions
Imports DorriVan.modGuideSheets
Imports DorriVan.modUtilties
Imports DorriVan.modStructures

Module modGSPMB06

    ''' <summary>
    ''' Full path of the single image placed by most subs; each sub overwrites it before use, so its
    ''' value from an earlier call is never read.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' First image of a side-by-side pair, used where two pictures are shown together (side inset
    ''' panel and pleat glossary images).
    ''' </summary>
    Private sImageName1 As String
    ''' <summary>
    ''' Second image of the side-by-side pair, assigned together with sImageName1 just before
    ''' PlaceImagesTwoWithCaptionHTML is called.
    ''' </summary>
    Private sImageName2 As String
    ''' <summary>
    ''' Step heading text, always "Sew " followed by the current style name, rebuilt at the start of
    ''' every sub.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Column span passed to every CreateNumberedListRowHTML call so all instruction rows in this
    ''' module span the same number of columns.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the double U yoke instructions: staystitch, clip, join, finish. There is no style
    ''' branch, so every style routed here gets the same text and the DoubleUYoke image.
    ''' </summary>
    Friend Sub SewDoubleUYokeSkirt(ByRef sBodyText As String)

        ' One increment per sub, so the whole sew section of a style counts as a single numbered
        ' step, even when it has several labelled parts.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        ' The divider comes before the title, which separates this step from whatever was written
        ' before it.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A list row must be opened before items are appended and closed by
        ' EndNumberedListRowHTML; appending outside that pair would place items outside any list
        ' row.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch along each of the curved seams as shown.", sBodyText)
        AppendNumberedListItemHTML("Carefully clip to the staystitching and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch sections together matching " &
                                   "the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        ' The image is placed after the list row is closed; PlaceImageWithCaptionAboveHTML does
        ' not receive sBodyText, so the image HTML does not pass through the string this sub
        ' builds.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\DoubleUYoke.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Adds pleat-handling steps ahead of the yoke join; the list closes by telling the reader to
    ''' repeat the whole sequence for the skirt back.
    ''' </summary>
    Friend Sub SewDoubleZigZagSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the pleats along the center line and " &
                                   "baste along the outside pleat markings.", sBodyText)
        AppendNumberedListItemHTML("Press the pleats flat with the center line matched to the basting stitches.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the top seam of each pleat to secure.", sBodyText)
        AppendNumberedListItemHTML("Staystitch along each of the yoked seams and top seam line of the " &
                                   "skirt front as shown.", sBodyText)
        AppendNumberedListItemHTML("Carefully clip to the staystitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the yoke sections and " &
                                   "skirt together matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        ' Basting is removed only after the yoke seam is sewn and finished, because the basting
        ' holds the pleats folded while the seam crosses them.
        AppendNumberedListItemHTML("Remove the pleat basting stitches.", sBodyText)
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\DoubleZigZag.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' The shortest list in the module: the inset panel join assumes basting stitches already
    ''' exist, which earlier steps of the guide sheet are expected to have covered.
    ''' </summary>
    Friend Sub SewFrontInsetPanelSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the front inset panel to " &
                                   "the skirt front pulling up the basting stitches to match the seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\FrontInsetPanel.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Uses reinforcement and clipping at the corner rectangle markings before the join; items
    ''' marked "(not shown)" are steps missing from the FlaredHipYoke picture.
    ''' </summary>
    Friend Sub SewFlaredHipYokeSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch the lower front yoke seam (not shown).", sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the corner rectangle markings" &
                                   " on the skirts and skirt yokes (not shown).  Clip to but not through " &
                                   "the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch sections together matching " &
                                   "the marking symbols as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\FlaredHipYoke.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Reinforces, clips and gathers the lower skirt before joining; the list is the same for every
    ''' style, and only the picture depends on the style name.
    ''' </summary>
    Friend Sub SewGatheredSideSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' SetUnitTextPositions is given two numeric strings and its returned text is spliced into
        ' the sentence, so the distance wording comes from that helper rather than from this
        ' literal.
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("2", "5") &
                                   " on each side of the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Clip carefully to the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Stitch two rows of basting stitches along the inside of the long " &
                                   "seam line between the circle and rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches to gather the lower section of the skirt to" &
                                   " match the upper section of the skirt between the rectangle and circle " &
                                   "markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch sections together matching " &
                                   "the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The exact style "Inverted Yoke" shares these instructions but gets its own picture; any
        ' other style name, including unexpected ones, falls to the GatheredSide image.
        Select Case udtStyleText.LStyle

            Case "Inverted Yoke"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\InvertedYoke.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case Else

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\GatheredSide.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End Select

    End Sub

    ''' <summary>
    ''' Reinforces at the godet markings, slashes the center front, clips and joins; the slash
    ''' distance is built by SetUnitTextPositions as in the gathered side step.
    ''' </summary>
    Friend Sub SewGodetInsertSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the godet insert " &
                                   "markings on the skirt front and each godet.", sBodyText)
        ' The slash depth text is produced by SetUnitTextPositions with the two values given here
        ' and inserted between the surrounding phrases.
        AppendNumberedListItemHTML("Slash along the center front line to " & SetUnitTextPositions("1", "2.5") &
                                   " below the godet insert marking.", sBodyText)
        AppendNumberedListItemHTML("Clip carefully to the rectangle, circle, and diamond markings.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the sections to the center " &
                                   "front and side front markings matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\GodetInsert.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        
    End Sub

    ''' <summary>
    ''' Instruction order depends on the lower side closure: zipper closures insert the zipper
    ''' before the inset panel is attached, while other closures join both sideseams first.
    ''' </summary>
    Friend Sub SewSidePanelInsetSkirt(ByRef sBodyText As String)

        ' Fetched once before any HTML is written and used both to choose list items and to build
        ' the first image file name, so text and picture follow the same closure.
        Dim sLSCA As String = GetGSLowerSideClosureAbbr()

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the circle markings " &
                                   "on the skirt front and inset panel (not shown).", sBodyText)
        AppendNumberedListItemHTML("Clip carefully to the circle markings.", sBodyText)

        ' The case labels are matched exactly and case-sensitively against the returned
        ' abbreviation; any value other than "ZIP" or "INV" takes the generic sideseam item.
        Select Case sLSCA

            ' For "ZIP" the right seam is stitched and the left is only basted, so that the zipper
            ' step can open the left seam later.
            Case "ZIP"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, baste the LEFT sideseam.", sBodyText)
                AppendNumberedListItemHTML("Insert the zipper following the instructions in the next step " &
                                           "before attaching the inset panel.", sBodyText)

            ' For "INV" the left seam gets no basting item, unlike "ZIP"; only the right seam is
            ' stitched before the zipper step.
            Case "INV"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("Insert the zipper following the instructions in the next step " &
                                           "before attaching the inset panel.", sBodyText)

            ' With no zipper closure both sideseams are sewn now, since no later step reopens a
            ' seam for closure insertion.
            Case Else

                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the front to the back " &
                                           "at the sideseams.", sBodyText)

        End Select

        ' These two items follow every closure branch, so the inset panel is always attached after
        ' the sideseam work chosen above.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the side inset panel to each " &
                                   "sideseam matching the marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The closure abbreviation is a file name prefix, e.g. "ZIP" gives
        ' ...\PMB06\ZIPSideInsetPanel.png; every abbreviation the helper can return needs a
        ' matching image file.
        sImageName1 = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\" & sLSCA & "SideInsetPanel.png"
        ' The second picture is the same for every closure, so only the first image of the pair
        ' varies.
        sImageName2 = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\SideInsetPanel.png"
        ' Both captions are empty, so the pair is shown without labels.
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

    End Sub

    ''' <summary>
    ''' Serves several pieced styles: X Yoke, Stepped Yoke, Stepped Panel and Steeple get their own
    ''' steps, and every other style gets generic piecing steps. A third Select then picks the
    ''' picture.
    ''' </summary>
    Friend Sub SewStainedGlassOneSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Style names are compared exactly; Sunburst, Stained Glass One and Stained Glass Two have
        ' no case of their own here and take the generic items under Case Else.
        Select Case udtStyleText.LStyle
            Case "X Yoke"
                AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the corners on the " &
                                           "skirt and skirt inset (not shown).", sBodyText)
                AppendNumberedListItemHTML("Clip to but not through the markings as shown.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the yoke to the skirt " &
                                           "matching the marking symbols as shown.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the skirt inset to the " &
                                           "skirt matching the marking symbols as shown.", sBodyText)
            Case "Stepped Yoke"
                AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the corners on the " &
                                           "skirt and skirt yoke (not shown).", sBodyText)
                AppendNumberedListItemHTML("Clip to but not through the markings as shown.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the yoke to the skirt " &
                                           "matching the marking symbols as shown.", sBodyText)
            ' Stepped Panel has a finishing item between assembling the five insets and attaching
            ' them, and the shared finishing item after this Select adds a second one.
            Case "Stepped Panel"
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the scalloped edges on the " &
                                           "skirt and inset panels (not shown).", sBodyText)
                AppendNumberedListItemHTML("Clip to but not through the reinforcement stitches as shown.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the five insets sections " &
                                           "together as shown.", sBodyText)
                AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the sections to the skirt " &
                                           "front matching the marking symbols as shown.", sBodyText)
            Case "Steeple"
                AppendNumberedListItemHTML("Stitch reinforcement stitches on each side of the corners on the " &
                                           "skirt and skirt inset (not shown).", sBodyText)
                AppendNumberedListItemHTML("Clip to but not through the markings as shown.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch sections together matching " &
                                           "the marking symbols as shown.", sBodyText)
            ' Generic piecing text for any style not named above; corners and curves are
            ' reinforced as each seam is sewn, not in advance.
            Case Else

                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch sections together matching " &
                                           "the marking symbols and center lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch the section together in the order shown.", sBodyText)
                AppendNumberedListItemHTML("Reinforce and clip corners and curves as they are created when each " &
                                           "section is sewn together.", sBodyText)
        End Select

        ' Appended after every branch, so each style's list ends its piecing with a finishing
        ' item.
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        ' This empty case suppresses the back-repeat item for the four listed styles; every other
        ' style, including unlisted ones, gets "Repeat to complete the skirt back."
        Select Case udtStyleText.LStyle
            Case "Steeple", "Sunburst", "Stained Glass Two", "X Yoke"
            Case Else
                AppendNumberedListItemHTML("Repeat to complete the skirt back.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Seven style names have pictures; a style that matches none of them ends the step with no
        ' image, because sImageName is only used inside a case.
        Select Case udtStyleText.LStyle

            Case "X Yoke"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\XYoke.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Sunburst"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\Sunburst.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Stepped Yoke"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\SteppedYoke.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Stepped Panel"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\SteppedPanel.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Steeple"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\Steeple.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Stained Glass Two"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\StainedGlassTwo.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Stained Glass One"
                
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\StainedGlassOne.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End Select

    End Sub

    ''' <summary>
    ''' A single pleat version of the U yoke: the skirt is staystitched and clipped, the pleat is
    ''' basted and pressed, the yoke is joined, and the pleat basting is removed last.
    ''' </summary>
    Friend Sub SewUYokePleatSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch along the yoked seam and top seam line of the skirt " &
                                   "front as shown.", sBodyText)
        ' Clipping happens before the pleat is folded, so the clips are made through a single
        ' layer at the yoke seam.
        AppendNumberedListItemHTML("Carefully clip to the staystitching and marking symbols as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the pleat along the center line and " &
                                   "baste along the pleat markings.", sBodyText)
        AppendNumberedListItemHTML("Press the pleat flat with the center line matched " &
                                   "to the basting stitches and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the top seam of the pleat to secure.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the yoke to the skirt " &
                                   "matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches on the pleat.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\UYokePleat.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Combines closure-dependent sideseam steps with godet assembly; unlike the side inset panel
    ''' sub, only one picture is shown, and that picture depends on the closure.
    ''' </summary>
    Friend Sub SewYokedEightPanel(ByRef sBodyText As String)

        ' The abbreviation drives both the branch below and the image file prefix, as in
        ' SewSidePleatsInset's counterpart SewSidePanelInsetSkirt.
        Dim sLSCA As String = GetGSLowerSideClosureAbbr()

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the yoked seamline and the top of " &
                                   "each godet section as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip carefully to the staystitching as shown.", sBodyText)

        ' Same three-way closure branch as SewSidePanelInsetSkirt, but the zipper items name the
        ' lower sections instead of the inset panel as the part attached afterwards.
        Select Case sLSCA

            Case "ZIP"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, baste the LEFT sideseam.", sBodyText)
                AppendNumberedListItemHTML("Insert the zipper following the instructions in the next step " &
                                           "before attaching the lower sections.", sBodyText)

            Case "INV"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the RIGHT sideseam.", sBodyText)
                AppendNumberedListItemHTML("Insert the zipper following the instructions in the next step " &
                                           "before attaching the lower sections.", sBodyText)

            Case Else

                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the front to the back " &
                                           "at the sideseams.", sBodyText)

        End Select

        ' Godet sections are joined to each other and finished before the joined unit is pinned to
        ' the yoke, so the yoke seam crosses seams that are already finished.
        AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the godet sections together " &
                                   "matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the godet sections to the skirt yoke " &
                                   "matching the marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Finish seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat to complete the skirt back", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        ' The file name is prefixed by the closure, e.g. "INV" gives
        ' ...\PMB06\INVYokedEightPanel.png; each returned abbreviation needs its own image file.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\" & sLSCA & "YokedEightPanel.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' The only sub with two labelled parts inside one step: pleats first with glossary pictures,
    ''' then the yoke join with the collection picture. The step counter still rises only once.
    ''' </summary>
    Friend Sub SewYokedSidePleatsSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The note comes before any list, so it applies to both labelled parts that follow.
        InsertGSNoteHTML("Pleats can be sewn and pressed as knife pleats, box pleats, or inverted pleats.", sBodyText)
        ' Sub-labels divide the step without raising giStepCounter, keeping both parts under the
        ' same step number.
        InsertStepLabelHTML("Stitch Pleats", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Fold, baste, and press the pleats as desired.", sBodyText)
        AppendNumberedListItemHTML("Baste pleats along top seam or topstitch, as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' These pictures come from the GLOSSARY folder rather than COLLECTIONS\PMB06, so they are
        ' general pleat illustrations and do not depend on the style.
        sImageName1 = udtImagePath.GuideSheets & "GLOSSARY\KnifePleats.png"
        sImageName2 = udtImagePath.GuideSheets & "GLOSSARY\BoxPleats.png"
        ' Unlike the other calls in this module, both captions here carry text, naming the pleat
        ' type in each picture.
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Knife Pleats", "Box or Inverted Pleats")
        ' The divider here is written between the pleat pictures and the yoke part; other subs use
        ' one only before the title.
        InsertImageDivider()
        
        ' The second list row is opened only after the first is closed, so the two parts stay in
        ' separate rows.
        InsertStepLabelHTML("Stitch Yoke to Skirt", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch along the bottom seam of the skirt as shown.", sBodyText)
        AppendNumberedListItemHTML("Carefully clip to the staystitching at the center front point.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke front to the skirt front " &
                                   "matching the marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke back to the skirt back " &
                                   "matching the marking symbols and stitch.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\YokeSidePleats.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Same staystitch, clip and join order as the U yoke pleat step, without the pleat handling,
    ''' and it ends by repeating the sequence for the back.
    ''' </summary>
    Friend Sub SewYokedSideTrainSkirt(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch along the yoked seam and top seam line of the skirt " &
                                   "front as shown.", sBodyText)
        AppendNumberedListItemHTML("Carefully clip to the staystitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke front to the skirt front " &
                                   "matching the marking symbols and stitch.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        AppendNumberedListItemHTML("Repeat to finish the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\YokedSideTrain.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub


    ''' <summary>
    ''' The facing and the curved hemline are finished before any seams are joined, because once
    ''' joined the curved section sits between other layers. There is no back-repeat item because
    ''' the sideseams join front and back.
    ''' </summary>
    Friend Sub SewYokedWrapAround(ByRef sBodyText As String)

        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the front facing, turn under along the foldline and " &
                                   "press.  Stitch to secure, if desired.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the hemline of the curved front section as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the yoke front to the yoke back " &
                                   "along the sideseams as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt front to the skirt back " &
                                   "along the sideseam as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke front to the skirt front " &
                                   "matching the marking symbols and stitch.", sBodyText)
        ' Given as a numbered item rather than through InsertGSNoteHTML, so the note takes a
        ' number in the list.
        AppendNumberedListItemHTML("NOTE: the curved left front section will be sandwiched between the " &
                                   "yoke front and the straight right front section.", sBodyText)
        AppendNumberedListItemHTML("Finish the seams as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB06\YokedWrapAround.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
