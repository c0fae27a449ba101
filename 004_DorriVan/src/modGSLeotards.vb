' Builds the HTML construction steps of a sewing guide sheet for leotards, skirted leotards, body
' shapers and teddies. Each Friend Sub appends one step to the caller's body text, which is passed
' ByRef. A step opens a numbered-list row, appends instruction items, closes the row and then
' places illustrations. The illustration paths are assembled from style codes and texts read from
' the shared udtStyle, udtStyleText and udtImagePath structures. Most steps advance the shared
' giStepCounter and insert an image divider before their title, and the module-level title and
' image-name fields are scratch values that every call overwrites. The side-seam step also chains
' into sleeve hem, placket and cuff steps, depending on the sleeve settings.
Imports DorriVan.modHTML
Imports DorriVan.modGuideSheets
Imports DorriVan.modUtilties


Friend Module modGSLeotards
    ''' <summary>
    ''' Scratch title that each step sets just before passing it to the title or heading helper. It
    ''' holds no state that matters between calls.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Scratch path for single-image placements. Each step rebuilds it before use, so a value left
    ''' over from an earlier step is never reused.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' First path of a pair, used only for the front/back image pair in the bodice waistline step.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Column span passed to every list row this module opens, so all instruction lists span the
    ''' same three columns.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Picks one of four branches from the front and back closure abbreviations: both "ZIP", front
    ''' only, back only, or neither. Zipped seams always get the mark, baste, clip and press list. A
    ''' plain seam list is written only when bCenterFront or bCenterBack allows it. Every branch
    ''' ends with LeotardCenterSeamsPics, so the pictures follow whichever lists were written.
    ''' </summary>
    Friend Sub SewLeotardCenterSeams(ByRef sBodyText As String)

        ' These abbreviations are compared only against the literal "ZIP". Any other value,
        ' including an empty one, falls through to the no-zipper branch.
        Dim sFrontClosure As String = modGSFunctions.GetGSFrontClosureAbbr()
        Dim sBackClosure As String = modGSFunctions.GetGSBackClosureAbbr()
        Dim sFDarts As String
        Dim sBDarts As String
        Dim bCenterFront As Boolean
        Dim bCenterBack As Boolean

        ' Spaces are stripped from the dart description only when the style has darts. With zero
        ' darts the strings stay Nothing.
        If udtStyle.FDarts > 0 Then
            sFDarts = Replace(udtStyleText.FDarts, " ", String.Empty)
        End If

        If udtStyle.BDarts > 0 Then
            sBDarts = Replace(udtStyleText.BDarts, " ", String.Empty)
        End If

        'Check skirt length for shorts & culottes
        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
            ' Both flags already start as False, so this keeps short lengths 1 and 2 at False. It
            ' runs before the leg-style check, so ULength 1 combined with LeotardLegStyle 4 still
            ' ends with bCenterBack True.
            bCenterBack = False
        End If

        ' Leg style 4 is the only case that turns either flag on. Without it, the front-only,
        ' back-only and neither branches write no plain seam list for the unzipped seam.
        If udtStyle.LeotardLegStyle = 4 Then
            bCenterFront = True
            bCenterBack = True
        End If

        ' The counter is advanced once per step, before the divider and title. Every step in this
        ' module does this except the elastic step.
        giStepCounter += 1
        sStepTitle = "Center Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' With both seams zipped, both zipper lists are written unconditionally, and the seam
        ' flags are not consulted.
        If sFrontClosure = "ZIP" And sBackClosure = "ZIP" Then

            InsertStepLabelHTML("Center Front  Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along the seamline from the leg opening to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the center front seam line from the zipper marking to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            InsertStepLabelHTML("Center Back Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam along the seamline from the leg opening to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            LeotardCenterSeamsPics()

        ElseIf sFrontClosure = "ZIP" Then
            InsertStepLabelHTML("Center Front  Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along the seamline from the leg opening to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the center front seam line from the zipper marking to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)


            If bCenterBack Then
                InsertStepLabelHTML("Center Back Seam", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch center back seam along the seamline from the leg opening to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            End If

            LeotardCenterSeamsPics()

        ElseIf sBackClosure = "ZIP" Then
            InsertStepLabelHTML("Center Back Seam", sBodyText)

            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam along the seamline from the leg opening to the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the neckline.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)

            If bCenterFront Then
                InsertStepLabelHTML("Center Front Seam", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch center front seam along the seamline from the leg opening to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            End If

            LeotardCenterSeamsPics()

        Else

            ' No zipper on either side. Each seam list appears only if its flag is set, so with
            ' neither flag the step carries a title and pictures but no list.
            If bCenterFront Then

                InsertStepLabelHTML("Center Front Seam", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch center front seam along the seamline from the leg opening to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            End If

            If bCenterBack Then
                'get back closure
                If udtStyle.BClosure = 2 Then

                    ' For BClosure 2 the gusset list is written without a step label, unlike every
                    ' other list in this method.
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Clean finish top of gusset or attach bias binding.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the each side of the gusset to the opening above the gusset marking matching the top of the gusset to the seam line of the neckline.", sBodyText)
                    AppendNumberedListItemHTML("Stitch each side of the gusset from the top of the gusset to the gusset marking and back stitch to secure.", sBodyText)
                    AppendNumberedListItemHTML("Attach a button, snaps, or velcro as desired.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)

                Else

                    InsertStepLabelHTML("Center Back Seam", sBodyText)

                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch center back seam along the seamline from the leg opening to the neckline.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)

                End If

            End If

            ' The pictures are placed in every branch, so this call stays outside the flag checks.
            LeotardCenterSeamsPics()

        End If

    End Sub
    ''' <summary>
    ''' Writes one fixed list, then a front and a back image. Both paths are built by running
    ''' together the front style, the princess suffix, the length text and the panel suffix. For
    ''' example, front style "Tank" with FDarts 0 and CrotchPanel True gives a front path ending in
    ''' "Tank" &amp; length text &amp; "Panel.png".
    ''' </summary>
    Friend Sub SewLeotardBodiceWaistline(ByRef sBodyText As String)

        ' The length text is used as is, even when the length code is 0. The shoulder steps
        ' instead drop it for code 0.
        Dim sULength As String = udtStyleText.ULength
        Dim sPanel As String = ""
        Dim sFrontStyle As String = modGSFunctions.GetGSFrontStyle()
        Dim sPrincess As String = ""
        ' When FDarts is exactly 100, both lines run and the second assignment wins, giving
        ' "ArmscyePrincess". Any other value leaves the suffix empty.
        If udtStyle.FDarts = 100 Then sPrincess = "ShoulderPrincess"
        If udtStyle.FDarts = 100 Then sPrincess = "ArmscyePrincess"

        ' CrotchPanel is a Boolean flag. When it is set, the image name gets the "Panel" suffix.
        If udtStyle.CrotchPanel Then sPanel = "Panel"

        sStepTitle = "Sew Bodice to Panties"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front panty to the front bodice and the back panty to the back bodice.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Press the waistline flat.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The parts are joined with no separators, so the image files must be named with the parts
        ' concatenated in exactly this order.
        sImageName1 = udtImagePath.GuideSheets & "LEOTARDS\WAISTLINE\FRONT\" & sFrontStyle & sPrincess & sULength & sPanel & ".png"
        sImageName2 = udtImagePath.GuideSheets & "LEOTARDS\WAISTLINE\BACK\" & sFrontStyle & sPrincess & sULength & sPanel & ".png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

    End Sub
    ''' <summary>
    ''' The image style is fixed at "Classic" here rather than taken from GetGSFrontStyle. Only the
    ''' princess, length and panel suffixes vary.
    ''' </summary>
    Friend Sub SewLeotardShoulderSeams(ByRef sBodyText As String)
        Dim sUStyle As String = "Classic"
        Dim sPanel As String = ""
        Dim sULength As String = ""
        Dim sPrincess As String = ""
        ' All three lines test the same value, so FDarts 100 ends with "NecklinePrincess" because
        ' the last assignment wins. Any other value leaves the suffix empty.
        If udtStyle.FDarts = 100 Then sPrincess = "ShoulderPrincess"
        If udtStyle.FDarts = 100 Then sPrincess = "ArmscyePrincess"
        If udtStyle.FDarts = 100 Then sPrincess = "NecklinePrincess"

        ' Length code 0 leaves the length out of the file name entirely. For example, "Classic"
        ' with no princess suffix, code 0 and a panel gives "ClassicPanel.png".
        If udtStyle.ULength <> 0 Then sULength = udtStyleText.ULength
        If udtStyle.CrotchPanel Then sPanel = "Panel"
        ' This runs after the panel check, so leg style 4 replaces "Panel" with "Littleboy" even
        ' when a crotch panel is set.
        If udtStyle.LeotardLegStyle = 4 Then sPanel = "Littleboy"
        giStepCounter += 1
        sStepTitle = "Sew Leotard Shoulder Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Path layout is the SHOULDER folder, then style, princess suffix, length and panel
        ' suffix, then ".png".
        sImageName = udtImagePath.GuideSheets & "LEOTARDS\SHOULDER\" & sUStyle & sPrincess & sULength & sPanel & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes seam instructions chosen by the front style, an optional crotch-seam item, and the
    ''' side image. Sleeve sub-steps may follow, depending on the sleeve settings. The image path
    ''' uses the same suffix rules as the shoulder step, but with the real front style.
    ''' </summary>
    Friend Sub SewLeotardShoulderSideSeams(ByRef sBodyText As String)

        Dim sFrontStyle As String = modGSFunctions.GetGSFrontStyle()
        Dim sPanel As String = ""
        Dim sULength As String = ""
        Dim sPrincess As String = ""
        If udtStyle.FDarts = 100 Then sPrincess = "ShoulderPrincess"
        If udtStyle.FDarts = 100 Then sPrincess = "ArmscyePrincess"
        If udtStyle.FDarts = 100 Then sPrincess = "NecklinePrincess"
        If udtStyle.ULength <> 0 Then sULength = udtStyleText.ULength
        If udtStyle.CrotchPanel Then sPanel = "Panel"
        If udtStyle.LeotardLegStyle = 4 Then sPanel = "Littleboy"
        giStepCounter += 1
        sStepTitle = "Sew Leotard Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' There is no Case Else. An unlisted front style adds no items here, leaving at most the
        ' crotch-seam item in the list.
        Select Case sFrontStyle

            Case "Classic", "Tank"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seams and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

            Case "Ballerina"

                AppendNumberedListItemHTML("Finish the front and back necklines, as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, lap the right FRONT over the left FRONT and baste along the sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, lap the right BACK over the left BACK and baste along the sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams and sideeams.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances and apply any desired seam finish.", sBodyText)


            Case "Bandeau"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish front and back necklines.", sBodyText)

            Case "OneShoulder"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seam and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish front and back necklines.", sBodyText)

            Case "Raglan"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the underarm and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

            Case "Halter"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the halter ties to the halter bodice.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Finish the front and back neckline, armholes, and ties.", sBodyText)

            Case "SpaghettiStrap"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Finish the front and back neckline, and armholes.", sBodyText)
                AppendNumberedListItemHTML("Make straps from fashion fabric as shown below or purchase straps, ribbon, or trim.", sBodyText)
                AppendNumberedListItemHTML("Attach straps to the front and back bodice neckline and adjust as desired.", sBodyText)

        End Select

        ' This item is appended before the row closes, so it is numbered with the style-specific
        ' items. It appears only for styles without a crotch panel.
        If Not udtStyle.CrotchPanel Then AppendNumberedListItemHTML("With RIGHT sides together, sew the crotch seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' File names in this folder repeat "SIDE" as a prefix before the front style, for example
        ' "SIDETank" & suffixes & ".png".
        sImageName = udtImagePath.GuideSheets & "LEOTARDS\SIDE\SIDE" & sFrontStyle & sPrincess & sULength & sPanel & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' Sleeve steps are appended after the side image, and only for sleeve styles 12, 13 and
        ' 16. Every other sleeve style adds nothing.
        Select Case udtStyle.SleeveStyle
            Case 12
                Select Case udtStyle.SleeveHemShape
                    ' Hem shapes 5 to 7 use the facing step alone and skip the hem-shape, placket
                    ' and cuff steps.
                    Case 5 To 7
                        SewSleeveHemFacing(sBodyText)
                    Case Else
                        ' The hem-shape step runs only without a cuff. The placket step runs for a
                        ' cuff or a placket, and cuffs always come after the placket. For example,
                        ' cuff 1 with placket 0 gives the placket step, then the cuffs step, with
                        ' no hem-shape step.
                        If udtStyle.SleeveCuff = 0 Then
                            SewSleeveHemShape(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                            SewSleevePlacket(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Then
                            SewSleeveCuffs(sBodyText)
                        End If

                End Select

            ' Sleeve styles 13 and 16 follow the same hem, placket and cuff order as style 12, but
            ' without the facing check.
            Case 13, 16
                If udtStyle.SleeveCuff = 0 Then
                    SewSleeveHemShape(sBodyText)
                End If
                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                    SewSleevePlacket(sBodyText)
                End If
                If udtStyle.SleeveCuff > 0 Then
                    SewSleeveCuffs(sBodyText)
                End If
        End Select


    End Sub
    ''' <summary>
    ''' Appends the front princess pair when FDarts is positive and the back pair when BDarts is
    ''' positive. The finish and press items are always added, so with no darts the list holds only
    ''' those two generic items. The pictures come from LeotardPrincessPics.
    ''' </summary>
    Friend Sub SewLeotardPrincessSeams(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Princess Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        If udtStyle.FDarts > 0 Then
            AppendNumberedListItemHTML("With RIGHT sides together and the SIDE front on top, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the leg opening to the top of the princess seam.", sBodyText)
        End If
        If udtStyle.BDarts > 0 Then
            AppendNumberedListItemHTML("With RIGHT sides together and the SIDE back on top, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the leg opening to the top of the princess seam.", sBodyText)
        End If
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        LeotardPrincessPics()

    End Sub
    ''' <summary>
    ''' Joins the skirt assembly to the bodice. The image is a fixed file for the skirted-leotard or
    ''' flounced-bodice case, and otherwise is built from front style, length text and panel suffix,
    ''' with no princess suffix.
    ''' </summary>
    Friend Sub SewLeotardSkirtedWaistline(ByRef sBodyText As String)

        Dim sULength As String = udtStyleText.ULength
        Dim sPanel As String = ""
        Dim sFrontStyle As String = modGSFunctions.GetGSFrontStyle()

        If udtStyle.CrotchPanel Then sPanel = "Panel"

        sStepTitle = "Sew Bodice to Panties"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the panties/skirt assembly to the bodice.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Press the waistline flat.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' These are exact string comparisons against the style texts, so a differently spelled or
        ' cased text falls to the composed path.
        If udtStyleText.UStyle = "Skirted Leotard" Or _
            udtStyleText.BodiceStyle = "Flounced" Then
            sImageName = udtImagePath.GuideSheets + "LEOTARDS\WAISTLINE\ClassicEmpireSkirted.png"
        Else
            ' For example, front style "Classic" with a panel gives "Classic" & length text &
            ' "PanelSkirted.png".
            sImageName = udtImagePath.GuideSheets + "LEOTARDS\WAISTLINE\" & sFrontStyle & sULength & sPanel & "Skirted.png"
        End If

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Same layout as the non-skirted side-seam step, but the Case Else means every front style
    ''' gets at least the sideseam items. This step never adds a crotch-seam item or sleeve steps.
    ''' </summary>
    Friend Sub SewSkirtedLeotardShoulderSideSeams(ByRef sBodyText As String)

        Dim sULength As String = udtStyleText.ULength
        Dim sFrontStyle As String = modGSFunctions.GetGSFrontStyle()

        giStepCounter += 1
        sStepTitle = "Sew Leotard Shoulder and Side Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Select Case sFrontStyle

            Case "Classic", "Tank"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seams and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

            Case "OneShoulder"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the shoulder seam and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

            Case "Ballerina"

                AppendNumberedListItemHTML("Finish the front and back necklines, as desired.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, lap the right FRONT over the left FRONT and baste along the sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, lap the right BACK over the left BACK and baste along the sideseam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulder seams and sideeams.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances and apply any desired seam finish.", sBodyText)

            Case "Raglan"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the underarm and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Uses the same fixed-image rule as the skirted waistline step, so both steps show the
        ' empire-style picture in the skirted-leotard or flounced case.
        If udtStyleText.UStyle = "Skirted Leotard" Or _
        udtStyleText.BodiceStyle = "Flounced" Then
            sImageName = udtImagePath.GuideSheets + "LEOTARDS\SIDE\SIDEClassicEmpireSkirted.png"
        Else
            ' No panel or princess suffix here. The path is "SIDE", front style, length text, then
            ' "Skirted.png".
            sImageName = udtImagePath.GuideSheets + "LEOTARDS\SIDE\SIDE" & sFrontStyle & sULength & "Skirted.png"
        End If

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes one extra preparation item for a gored, gathered or slash-waist skirt, and none for
    ''' other skirt styles. Four common items always follow.
    ''' </summary>
    Friend Sub SewLeotardSkirt(ByRef sBodyText As String)

        sStepTitle = "Sew Skirt"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Matching uses the skirt style text with spaces, such as "Slash Waist". The image name
        ' later removes the spaces.
        Select Case udtStyleText.LStyle

            Case "Gored"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt gored seams.", sBodyText)

            Case "Gathered"

                AppendNumberedListItemHTML("Stitch two rows of basting stitches around the waistline seam.", sBodyText)

            Case "Slash Waist"

                AppendNumberedListItemHTML("Choose one of the two marked slash lines and cut along the marked line to create the waistline opening.", sBodyText)

        End Select

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the skirt sideseams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Finish the skirt hemline, as desired.", sBodyText)
        ' This item produces the panties/skirt assembly that the skirted waistline step's text
        ' stitches to the bodice.
        AppendNumberedListItemHTML("With the WRONG side of the skirt against the RIGHT side of the panties, baste the skirt to the panties along the waistline seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        If udtStyleText.UStyle = "Skirted Leotard" Or _
        udtStyleText.BodiceStyle = "Flounced" Then
            sImageName = udtImagePath.GuideSheets + "LEOTARDS\SKIRTS\FlouncedEmpireSkirt.png"
        Else
            ' Spaces are removed from the skirt style, so "Slash Waist" gives "SlashWaist" &
            ' length text & "Skirt.png".
            sImageName = udtImagePath.GuideSheets + "LEOTARDS\SKIRTS\" & Replace(udtStyleText.LStyle, " ", String.Empty) & udtStyleText.ULength & "Skirt.png"
        End If

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes one fixed list and one image whose name carries the style-line text without spaces,
    ''' plus an optional panel suffix.
    ''' </summary>
    Friend Sub SewBodyShaper(ByRef sBodyText As String)

        Dim sPanel As String = ""
        ' Despite its name, this variable holds the style-line text with spaces removed. It is
        ' used only in the image file name.
        Dim sULength As String = Replace(udtStyleText.Styleline, " ", String.Empty)

        sStepTitle = "Sew Body Shaper"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, sew the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams pulling up the basting to gather the front to match the back between the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the neckline or attach elastic as shown below.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        If udtStyle.CrotchPanel Then sPanel = "Panel"
        sImageName = udtImagePath.GuideSheets & "FOUNDATION\BodyShaper" & sULength & sPanel & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes four labelled lists: front assembly, center seams, sideseams and finishing. Only the
    ''' front list varies with the style line. Two numbered images follow, so "Bra Top" gives
    ''' TeddyBraTop1.png and TeddyBraTop2.png.
    ''' </summary>
    Friend Sub SewTeddy(ByRef sBodyText As String)

        Dim sStyleLine As String = Replace(udtStyleText.Styleline, " ", String.Empty)

        giStepCounter += 1
        sStepTitle = "Sew Teddy"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Make Teddy Front", sBodyText)
        ' This matches the raw style-line text with spaces. Any text other than "Vee Front" or
        ' "Bra Top" gets the generic lace-panel list.
        Select Case udtStyleText.Styleline

            Case "Vee Front"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches between the circle markings on the lace panels and the circle markings on the teddy fronts.", sBodyText)
                AppendNumberedListItemHTML("Clip the corners to, but not through, the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, sew the lace panel to the teddy front matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and apply desired seam finish.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Bra Top"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch basting stitches along the lower seamline of the bra bottom between the circle markings.", sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the upper seamline of the teddy fronts between the circle markings.", sBodyText)
                AppendNumberedListItemHTML("Clip the corners to, but not through, the stitching line.", sBodyText)
                AppendNumberedListItemHTML("Stitch the bra bottom to the teddy front matching the marking symbols and pulling up basting stitches to fit.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, sew the bra top to the bra bottom matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and apply desired seam finish.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case Else

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches between the circle markings on the lace panels and fronts.", sBodyText)
                AppendNumberedListItemHTML("Clip the corners to, but not through, the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, sew the lace panel to the teddy front matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams and apply desired seam finish.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

        End Select

        InsertStepLabelHTML("Sew Center Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, sew the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, sew the center front seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and clip the curves and apply desired seam finish.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Sew Sideseams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The sideseam list has only two items, and it is opened and closed like the others so its
        ' numbering stays separate.
        AppendNumberedListItemHTML("With RIGHT sides together, sew the sideseams.", sBodyText)

        AppendNumberedListItemHTML("Trim the seams and clip the curves and apply desired seam finish.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish Teddy", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("If not using lace, clean finish the front neckline.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the back neckline.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the leg openings and front and back crotch seams.", sBodyText)
        AppendNumberedListItemHTML("Attach one side of the snap tape to the WRONG side of the front crotch seam.", sBodyText)
        AppendNumberedListItemHTML("Attach the other side of the snap tape to the RIGHT side of the back crotch seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Both image names share the space-stripped style line and differ only in the trailing 1
        ' or 2.
        sImageName = udtImagePath.GuideSheets & "FOUNDATION\Teddy" & sStyleLine & "1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        sImageName = udtImagePath.GuideSheets & "FOUNDATION\Teddy" & sStyleLine & "2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Unlike the other steps, this one uses a heading and a note instead of a step title and does
    ''' not advance giStepCounter. It writes a bullet list rather than a numbered list.
    ''' </summary>
    Friend Sub CutLeotardElastic(ByRef sBodyText As String)

        Dim sPanel As String = ""

        sStepTitle = "Cut Leotard Leg Elastic"

        InsertImageDivider()
        InsertGSHeadingHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Cut elastic as shown in the elastic diagram below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The front bullet's arrow color comes from GetArrowColor, while the back bullet's arrow
        ' is always "green".
        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Leg Opening - cut elastic the same length as measured front leg opening", sBodyText)
        ' The amount subtracted from the back leg measurement is formatted by SetUnitTextPositions
        ' from the two fixed arguments "2" and "5".
        AppendBulletItemHTMLArrow("green", "Back Leg Opening - cut elastic " & modUtilties.SetUnitTextPositions("2", "5") & " less than measuremend back leg opening", sBodyText)
        EndBulletListRowHTML(sBodyText)

        If udtStyle.CrotchPanel Then sPanel = "Panel"
        ' The elastic diagram comes from the swimwear folder, and only the optional "Panel" suffix
        ' varies.
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\MaillotElasticPanties" & sPanel & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub


End Module
