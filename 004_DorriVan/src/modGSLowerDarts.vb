''' <summary>
''' Writes the guide-sheet HTML steps for sewing lower-garment shaping: darts, pleats, gore and
''' princess seams, gathers and ruching. Every routine that writes a step follows the same order:
''' increment the global step counter, insert an image divider and a step title into the body text
''' passed by reference, open and close one or more numbered-list rows of instructions, then place
''' one or two pictures. Picture paths are built as udtImagePath.GuideSheets, then a
''' "DARTS\&lt;garment&gt;\" folder, then a file name. The instruction text and the choice of
''' picture depend on global style state (giGarmentType, udtStyle, udtStyleText) that must be filled
''' before these routines are called. The module-level fields are shared scratch values, and each
''' routine assigns the ones it reads before reading them.
''' </summary>
Module modGSLowerDarts
    ''' <summary>
    ''' Scratch strings shared by every routine in the module and overwritten on each call, so no
    ''' value carries meaning from one step into the next.
    ''' </summary>
    Private sImageName, sImageName1, sImageName2, sStepTitle, sGarment, sImagePath As String
    ''' <summary>
    ''' Column span handed as text to every CreateNumberedListRowHTML call, so all instruction rows
    ''' in these steps have the same width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the general dart step, or only places the dress dart pictures for some garments. Both
    ''' flags are passed unchanged to whichever picture routine runs, and they decide which pictures
    ''' appear; they do not change the instruction text.
    ''' </summary>
    Friend Sub SewLowerDarts(bMakeLowerDarts As Boolean, bBMakeLowerDarts As Boolean, ByRef sBodyText As String)

        ' Read before the early exits below, but it is used only to choose the step title.
        sGarment = GetGSLowerDartsGarmentType()

        ' Garment types 3 and 5, and gtPMB08 in the "Anarkali" style, return right after
        ' DressLowerDartPics, so no step is counted and no title or text is written for them.
        Select Case giGarmentType
            Case 3, 5
                DressLowerDartPics(bMakeLowerDarts, bBMakeLowerDarts)
                Exit Sub
            Case gtPMB08
                Select Case udtStyleText.UStyle
                    Case "Anarkali"
                        DressLowerDartPics(bMakeLowerDarts, bBMakeLowerDarts)
                        Exit Sub
                    ' Any other gtPMB08 style matches this empty branch and falls through to the
                    ' general text path below.
                    Case Else
                End Select
        End Select

        ' Only "Jumpsuit" and "Pants" get the pant title; for example "Dress" or "Skirt" falls to
        ' Case Else and gets "Sew Skirt Darts".
        Select Case sGarment
            Case Is = "Jumpsuit", "Pants"
                sStepTitle = "Sew Pant Darts"
            Case Else
                sStepTitle = "Sew Skirt Darts"
        End Select

        ' The counter is bumped before the divider and title, the same order every step-writing
        ' routine here uses.
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Each CreateNumberedListRowHTML must be matched by EndNumberedListRowHTML on the same
        ' body text before any pictures are placed.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Sew all front and back darts and pleats at the same time unless otherwise instructed.", sBodyText)
        AppendNumberedListItemHTML("Always stitch darts from the wide end to the point.", sBodyText)
        AppendNumberedListItemHTML("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
        ' The two pleat items are added only when front or back waist pleats are set, so the list
        ' has five items without pleats and seven with them.
        If udtStyle.FWaistPleats Or udtStyle.BWaistPleats Then
            AppendNumberedListItemHTML("With RIGHT sides together, fold the pleat along the center line and press.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the marked stitching lines and backstitch on each end.", sBodyText)
        End If
        AppendNumberedListItemHTML("Vertical darts and pleats are pressed toward the center front or center back of the garment.", sBodyText)
        AppendNumberedListItemHTML("Horizontal darts and pleats are pressed downward.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Pictures come after the closed list row, and the two flags choose which ones appear.
        LowerDartPics(bMakeLowerDarts, bBMakeLowerDarts)

    End Sub

    ''' <summary>
    ''' Writes the box-pleat step and one picture taken from the garment's dart folder.
    ''' </summary>
    Friend Sub SewDartedBoxPleats(ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()
        ' Dresses share the skirt folder and jumpsuits share the pants folder; a jumpsuit resolves
        ' to "DARTS\Pants\", and other garment names are used unchanged.
        If sGarment = "Dress" Then sGarment = "Skirt"
        If sGarment = "Jumpsuit" Then sGarment = "Pants"
        sImagePath = "DARTS\" & sGarment & "\"

        sStepTitle = "Sew Box Pleats"

        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the corners of each pleat as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold along the marked pleat line matching the dart legs.", sBodyText)
        AppendNumberedListItemHTML("Stitch the dart legs down to the corners.", sBodyText)
        AppendNumberedListItemHTML("Clip into each corner just to the stitching.", sBodyText)
        AppendNumberedListItemHTML("Baste the marked pleat line from the bottom of the dart legs to the hemline, as shown.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Pull the pleat apart and press such that the center line of the pleat is directly on top of the basting line.", sBodyText)
        AppendNumberedListItemHTML("Stitch across the top of the pleat.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches prior to hemming the garment.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' For a dress this becomes GuideSheets & "DARTS\Skirt\BoxPleats.png", placed with an empty
        ' caption.
        sImageName = udtImagePath.GuideSheets & sImagePath & "BoxPleats.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the culotte pleat step with fixed pants pictures; it never looks up the garment type.
    ''' Its title is the same as the darted box-pleat step.
    ''' </summary>
    Friend Sub SewCulottePleats(ByRef sBodyText As String)

        sStepTitle = "Sew Box Pleats"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front pleat from the waistline to the circle marking, as shown.  Baste from the circle marking to the hemline.", sBodyText)
        AppendNumberedListItemHTML("Press the pleat open.", sBodyText)
        ' The topstitch distance comes from SetUnitTextPositions, which is given both forms of the
        ' measurement.
        AppendNumberedListItemHTML("Topstitch " & SetUnitTextPositions("1/2", "1.25") & " on each side of the pleat seam squaring the stitching at the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
        AppendNumberedListItemHTML("Reinforcement stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
        AppendNumberedListItemHTML("Spread pleat open and match the pleat stitching line to the center front seam and press pleat.", sBodyText)
        AppendNumberedListItemHTML("Baste across the waistline seam through all thicknesses.", sBodyText)
        AppendNumberedListItemHTML("Repeat the above steps for the pants back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The two culotte pictures are placed in order, with a divider between them.
        sImageName = udtImagePath.GuideSheets & "DARTS\PANTS\CulottesBoxPleat1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "DARTS\PANTS\CulottesBoxPleat2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the trouser-pleat step. bBMakeLowerDarts both extends the title and text and adds a
    ''' second picture.
    ''' </summary>
    Friend Sub SewTrouserPleats(bBMakeLowerDarts As Boolean, ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()
        If sGarment = "Dress" Then sGarment = "Skirt"
        ' Same folder mapping as SewDartedBoxPleats, so a jumpsuit uses the pants pictures.
        If sGarment = "Jumpsuit" Then sGarment = "Pants"
        sImagePath = "DARTS\" & sGarment & "\"

        If bBMakeLowerDarts Then
            sStepTitle = "Sew Trouser Pleats and Darts"
        Else
            sStepTitle = "Sew Trouser Pleats"
        End If

        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold each pleat along the center marking line matching the two outer legs.", sBodyText)
        AppendNumberedListItemHTML("Press the pleats toward the center front.", sBodyText)
        AppendNumberedListItemHTML("Baste along the waistline seam to hold them in place.", sBodyText)
        ' With back darts, five dart items follow the three pleat items inside the same list row,
        ' giving eight items instead of three.
        If bBMakeLowerDarts Then
            AppendNumberedListItemHTML("Sew all front and back darts at the same time unless otherwise instructed.", sBodyText)
            AppendNumberedListItemHTML("Always stitch darts from the wide end to the point.", sBodyText)
            AppendNumberedListItemHTML("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
            AppendNumberedListItemHTML("Vertical darts are pressed toward the center front or center back of the garment.", sBodyText)
            AppendNumberedListItemHTML("Horizontal darts are pressed downward.", sBodyText)
        End If
        EndNumberedListRowHTML(sBodyText)

        ' With darts, the pleat and back-dart pictures are placed side by side with empty
        ' captions; without darts, only the pleat picture is placed.
        If bBMakeLowerDarts Then
            sImageName1 = udtImagePath.GuideSheets & sImagePath & "TrouserPleats.png"
            sImageName2 = udtImagePath.GuideSheets & sImagePath & "BackDarts.png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
        Else
            sImageName = udtImagePath.GuideSheets & sImagePath & "TrouserPleats.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "")
        End If

    End Sub

    ''' <summary>
    ''' Writes the seam step for gored skirts, always from the skirt folder. The branches are tried
    ''' in order: princess-like styles, "Inset Hem", "Side Panel", and then plain gores chosen by
    ''' gore count.
    ''' </summary>
    Friend Sub SewGoredSkirtSeams(ByRef sBodyText As String)

        sImagePath = "DARTS\Skirt\"

        ' Fetched up front, but only the plain-gore pictures use it, as the first part of the file
        ' name.
        Dim sNeckCut As String = GetGSBodiceLength()

        giStepCounter += 1

        InsertImageDivider()

        ' LDarts = 100 selects the princess step whatever LStyle says; "12 Gore" also takes this
        ' branch and differs only in its picture.
        If udtStyleText.LStyle = "Princess" Or udtStyle.LDarts = 100 Or udtStyleText.LStyle = "12 Gore" Then
            sStepTitle = "Sew Princess Seams"
            InsertStepTitleHTML(sStepTitle, sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes.", sBodyText)
            AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            ' "12 Gore" gets TwelveGore.png; "Princess", or any style reaching here through LDarts
            ' = 100, gets Princess.png.
            Select Case udtStyleText.LStyle
                Case Is = "12 Gore"
                    sImageName = udtImagePath.GuideSheets & sImagePath & "TwelveGore.png"
                Case Else
                    sImageName = udtImagePath.GuideSheets & sImagePath & "Princess.png"
            End Select
            PlaceImageWithCaptionAboveHTML(sImageName, "")
        Else
            ' "Inset Hem" writes one title with two labelled sub-steps. Each sub-step has its own
            ' list row: front gore seams first, then back darts.
            If udtStyleText.LStyle = "Inset Hem" Then
                sStepTitle = "Sew Darts and Seams"
                InsertStepTitleHTML(sStepTitle, sBodyText)
                InsertStepLabelHTML("Stitch Front Gore Seams", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes.", sBodyText)
                AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertStepLabelHTML("Stitch Back Darts", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Sew all front and back darts and pleats at the same time unless otherwise instructed.", sBodyText)
                AppendNumberedListItemHTML("Always stitch darts from the wide end to the point.", sBodyText)
                AppendNumberedListItemHTML("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
                ' As in SewLowerDarts, the pleat items appear only when front or back waist pleats
                ' are set.
                If udtStyle.FWaistPleats Or udtStyle.BWaistPleats Then
                    AppendNumberedListItemHTML("With RIGHT sides together, fold the pleat along the center line and press.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the marked stitching lines and backstitch on each end.", sBodyText)
                End If
                AppendNumberedListItemHTML("Vertical darts and pleats are pressed toward the center front or center back of the garment.", sBodyText)
                AppendNumberedListItemHTML("Horizontal darts and pleats are pressed downward.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                ' The front picture is fixed. The back picture shows pleats only when back waist
                ' pleats are set, so front pleats alone change the text but not the picture.
                sImageName1 = udtImagePath.GuideSheets & "DARTS\SKIRT\InsetHem.png"
                If udtStyle.BWaistPleats Then
                    sImageName2 = udtImagePath.GuideSheets & "DARTS\SKIRT\Pleats.png"
                Else
                    sImageName2 = udtImagePath.GuideSheets & "DARTS\SKIRT\BackDarts.png"
                End If
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Else
                ' "Side Panel" reuses the princess-seam wording with a single Panel.png picture.
                If udtStyleText.LStyle = "Side Panel" Then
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
                    sImageName = udtImagePath.GuideSheets & sImagePath & "Panel.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "")
                Else
                    sStepTitle = "Sew Gore Seams"
                    InsertStepTitleHTML(sStepTitle, sBodyText)
                    ' A gore count of 2 writes four seam pairs and uses the Gores10 picture; any
                    ' other count, including zero, writes two pairs and uses Gores8.
                    Select Case udtStyle.NumGores
                        Case 2
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the center front along the gore seam matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, pin the center front to the side front along the gore seam matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the center back along the gore seam matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, pin the center back to the side back along the gore seam matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            AppendNumberedListItemHTML("Press the gored seams flat.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            ' The file name joins sNeckCut, WaistFit and a suffix; with sNeckCut
                            ' "A" and WaistFit "B" it becomes GuideSheets &
                            ' "DARTS\Skirt\ABGores10.png".
                            sImageName = udtImagePath.GuideSheets & sImagePath & sNeckCut & udtStyleText.WaistFit & "Gores10.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, "")
                        Case Else
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the gore seam matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side back along the gore seam matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            AppendNumberedListItemHTML("Press the gore seams flat.", sBodyText)
                            EndNumberedListRowHTML(sBodyText)
                            sImageName = udtImagePath.GuideSheets & sImagePath & sNeckCut & udtStyleText.WaistFit & "Gores8.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, "")
                    End Select
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the seam step for gored pants from the pants folder. The branches are tried in order:
    ''' princess-like styles, "Sailor", "Contoured" and "Side Panel".
    ''' </summary>
    Friend Sub SewGoredPantSeams(ByRef sBodyText As String)

        sGarment = "Pants"
        sImagePath = "DARTS\Pants\"

        giStepCounter += 1

        ' The counter and divider are emitted before the style is tested, so an LStyle that
        ' matches none of the branches leaves only these two effects.
        InsertImageDivider()

        ' Same princess test as the skirt routine, but here "12 Gore" also uses Princess.png.
        If udtStyleText.LStyle = "Princess" Or udtStyle.LDarts = 100 Or udtStyleText.LStyle = "12 Gore" Then
            sStepTitle = "Sew Princess Seams"
            InsertStepTitleHTML(sStepTitle, sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes.", sBodyText)
            AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            sImageName = udtImagePath.GuideSheets & sImagePath & "Princess.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "")
        Else
            ' "Sailor" covers only the front princess seams and uses the front-only picture.
            If udtStyleText.LStyle = "Sailor" Then
                sStepTitle = "Sew Princess Seams"
                InsertStepTitleHTML(sStepTitle, sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes.", sBodyText)
                AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                sImageName = udtImagePath.GuideSheets & sImagePath & "PrincessFront.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "")
            Else
                ' "Contoured" covers only the back-to-side-back seam.
                If udtStyleText.LStyle = "Contoured" Then
                    sStepTitle = "Sew Contoured Seams"
                    InsertStepTitleHTML(sStepTitle, sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side back along the gore seam matching the raw edges.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the gore seam.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the gore seam flat.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                    sImageName = udtImagePath.GuideSheets & sImagePath & "Contoured.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "")
                Else
                    If udtStyleText.LStyle = "Side Panel" Then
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
                        sImageName = udtImagePath.GuideSheets & sImagePath & "Panel.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "")
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the gathering step. The image folder comes from the garment name without the
    ''' Dress/Jumpsuit mapping used elsewhere.
    ''' </summary>
    Friend Sub SewGathers(ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()
        sImagePath = "DARTS\" & sGarment & "\"

        giStepCounter += 1
        sStepTitle = "Sew Basting Stitches"

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The second row's distance comes from SetUnitTextPositions, which is given both forms of
        ' the measurement.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Break the basting stitches at any cross seams.", sBodyText)
        AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' "Pegged" uses the garment's own folder. "Gathered" uses the pants pegged picture only
        ' when giGarmentType is 5, and every other case uses the skirt gathered picture.
        Select Case udtStyleText.LStyle
            Case "Pegged" : sImageName = udtImagePath.GuideSheets & sImagePath & "Pegged.png"
            Case "Gathered"
                If giGarmentType = 5 Then
                    sImageName = udtImagePath.GuideSheets & "DARTS\PANTS\PantsPegged.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\Gathered.png"
                End If
            Case Else : sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\Gathered.png"
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the ruched-panel step. The garment name goes both into the title and into the picture
    ''' folder.
    ''' </summary>
    Friend Sub SewRuching(ByRef sBodyText As String)

        sGarment = GetGSLowerDartsGarmentType()
        sImagePath = "DARTS\" & sGarment & "\"

        giStepCounter += 1
        ' The title is built from the unmapped garment name; for a skirt it reads "Sew Ruched
        ' Skirt".
        sStepTitle = "Sew Ruched " & sGarment

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along each side of the ruched panel.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the panel along the princess seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches to evenly gather the panel to the front and pin.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the side front to the side panel along the princess seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Pull up the basting stitches to evenly gather the panel to the side front and pin.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
        AppendNumberedListItemHTML("Repeat these steps to stitch the back ruched panel.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Ruched.png is taken from the same unmapped folder as the title, for example
        ' "DARTS\Skirt\Ruched.png".
        sImageName = udtImagePath.GuideSheets & sImagePath & "Ruched.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

End Module
