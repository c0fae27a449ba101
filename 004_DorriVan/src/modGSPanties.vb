''' <summary>
''' Builds the sewing-guide steps for panties, bloomers, shorty, tap pants, boxers, crotch panels
''' and leg elastic, one Friend Sub per step. Most Subs follow the same order: raise the shared
''' giStepCounter, set sStepTitle, call InsertImageDivider and InsertStepTitleHTML, open a numbered
''' list row, add the item text, close the row, then build a guide-sheet file name under
''' udtImagePath.GuideSheets for PlaceImageWithCaptionAboveHTML. The items and the image are chosen
''' from the global style records udtStyle and udtStyleText. The private fields are scratch state
''' shared by every Sub, and each Sub assigns the fields it reads before reading them, so no value
''' carries over from an earlier call.
''' </summary>
Module modGSPanties
    Private sStepTitle As String
    Private sImageName As String
    ''' <summary>
    ''' Holds either an empty string or "Panel". Each Sub that reads it first resets it from
    ''' udtStyle.CrotchPanel, so an earlier call's crotch-panel choice never leaks into a file name.
    ''' </summary>
    Private sLegStyle As String
    Private sStyleline As String
    ''' <summary>
    ''' Every numbered list row in this module is opened with this same span value; it is read-only,
    ''' so all steps stay consistent.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the general panties step. The piecing items depend on udtStyleText.LDarts, the crotch
    ''' items depend on udtStyle.CrotchPanel, and the side-seam items are always added. The image is
    ''' chosen from the same style values after the list row is closed.
    ''' </summary>
    Friend Sub SewPanties(ByRef sBodyText As String)
        ' The counter is raised before InsertStepTitleHTML runs, so the title call sees the new
        ' step's value.
        giStepCounter += 1
        sStepTitle = "Sew Panties"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The doll notes go in only for small patterns, and they come after the title but before
        ' the list row opens.
        If gbSmallPatterns Then
            DollsConstructionNotes("Panties", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only "Princess" and "Shirred" add piecing items. Any other LDarts value, including an
        ' empty one, adds nothing here, so the list then starts with the crotch items.
        Select Case udtStyleText.LDarts
            Case "Princess"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the side fronts to the front and the side backs to the back.", sBodyText)
                AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
            Case "Shirred"
                AppendNumberedListItemHTML("Make two rows of basting stitches along each side of the panty front.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the side fronts to the front pulling up the basting stitches to fit.", sBodyText)
                AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        End Select
        ' With a crotch panel, two items attach and finish the panel. Without one, a single item
        ' joins the crotch seam directly.
        If udtStyle.CrotchPanel Then
            AppendNumberedListItemHTML("With RIGHT sides together, pin the crotch panel to the front and back crotch seams.", sBodyText)
            AppendNumberedListItemHTML("Stitch the seam allowances together with overlock or zig zag stitch.", sBodyText)
        Else
            AppendNumberedListItemHTML("With RIGHT sides together, pin the panties together along the crotch seam.", sBodyText)
        End If
        AppendNumberedListItemHTML("With RIGHT sides together, pin the panties together at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The suffix is reset here rather than trusted from an earlier Sub, because it becomes
        ' part of the file name.
        sLegStyle = String.Empty
        If udtStyle.CrotchPanel Then
            sLegStyle = "Panel"
        End If

        ' For example, LDarts "Princess" with a crotch panel gives
        ' "PANTIES\PantiesPrincessPanel.png", and LDarts "Shirred" without one gives
        ' "PANTIES\PantiesShirred.png".
        Select Case udtStyleText.LDarts
            Case "Princess", "Shirred"

                sImageName = udtImagePath.GuideSheets & "PANTIES\Panties" & udtStyleText.LDarts & sLegStyle & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case Else

                ' The thong check happens only when LDarts is neither "Princess" nor "Shirred".
                ' The thong image then wins even if CrotchPanel is set, while any other case gives
                ' "Panties.png" or "PantiesPanel.png".
                If udtStyleText.PantyStyle = "Thong" Or udtStyleText.LStyle = "Thong" Then
                    sImageName = udtImagePath.GuideSheets & "PANTIES\PantiesThong.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Else
                    sImageName = udtImagePath.GuideSheets & "PANTIES\Panties" & sLegStyle & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Unlike SewPanties, this Sub does not read udtStyle.CrotchPanel. It always writes the
    ''' crotch-panel items and always uses "PantiesPanel.png".
    ''' </summary>
    Friend Sub SewTwoPcBloomers(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Bloomers"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        If gbSmallPatterns Then
            DollsConstructionNotes("Panties", sBodyText)
        End If

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the crotch panel to the front and back crotch seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the panties together at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "PANTIES\PantiesPanel.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' Writes only the side-seam items, with no crotch or piecing choices, and always uses the
    ''' fixed "PantiesPMC.png" image.
    ''' </summary>
    Friend Sub SewOnePiecePanties(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Panties"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Panties", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the panties together at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "PANTIES\PantiesPMC.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' This is a leotard variant of SewPanties. It handles only the "Princess" piecing case, adds
    ''' no doll notes, and can add an "Empire" part to the image name.
    ''' </summary>
    Friend Sub SewLeotardPanties(ByRef sBodyText As String)
        Dim sTypeLine As String = ""

        giStepCounter += 1
        sStepTitle = "Sew Panties"
        ' sTypeLine stays empty unless both conditions hold. It is used only inside the file names
        ' below.
        If udtStyleText.UStyle = "Leotard" And udtStyle.ULength = 2 Then
            sTypeLine = "Empire"
        End If
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' "Shirred" is not a case here, so a shirred style gets no piecing items and falls to the
        ' thong/plain image choice below.
        Select Case udtStyleText.LDarts
            Case "Princess"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the side fronts to the front and the side backs to the back.", sBodyText)
                AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
            Case Else
                ' do nothing
        End Select
        If udtStyle.CrotchPanel Then
            AppendNumberedListItemHTML("With RIGHT sides together, pin the crotch panel to the front and back crotch seams.", sBodyText)
            AppendNumberedListItemHTML("Stitch the seam allowances together with overlock or zig zag stitch.", sBodyText)
        Else
            AppendNumberedListItemHTML("With RIGHT sides together, pin the panties together along the crotch seam.", sBodyText)
        End If
        AppendNumberedListItemHTML("With RIGHT sides together, pin the panties together at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch the seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sLegStyle = String.Empty
        If udtStyle.CrotchPanel Then
            sLegStyle = "Panel"
        End If
        ' For example, UStyle "Leotard" with ULength 2, LDarts "Princess" and a crotch panel gives
        ' "PantiesPrincessEmpirePanel.png". A non-Princess, non-thong style with the same length
        ' and no panel gives "PantiesEmpire.png".
        Select Case udtStyleText.LDarts
            Case "Princess"
                sImageName = udtImagePath.GuideSheets & "PANTIES\Panties" & udtStyleText.LDarts & sTypeLine & sLegStyle & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case Else
                ' Both comparisons are evaluated, and a match on either PantyStyle or LStyle
                ' selects the thong image whatever sTypeLine and sLegStyle hold.
                If udtStyleText.PantyStyle = "Thong" Or udtStyleText.LStyle = "Thong" Then
                    sImageName = udtImagePath.GuideSheets & "PANTIES\PantiesThong.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Else
                    sImageName = udtImagePath.GuideSheets & "PANTIES\Panties" & sTypeLine & sLegStyle & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Here the title is assigned before the counter is raised, but the counter still changes
    ''' before InsertStepTitleHTML runs. The image comes from the swimwear elastic folder rather
    ''' than PANTIES.
    ''' </summary>
    Friend Sub SewCrotchPanel(ByRef sBodyText As String)
        sStepTitle = "Sew Crotch Panel"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, sew the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, sew the shoulder, side, and crotch seams.", sBodyText)
        AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\CrotchPanel.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' The title embeds LDarts, so "Princess" gives "Sew Princess Panty Seams". The image name is
    ''' built even when no list is written.
    ''' </summary>
    Friend Sub SewPantyPrincessSeams(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LDarts & " Panty Seams"

        sLegStyle = String.Empty
        If udtStyle.CrotchPanel Then
            sLegStyle = "Panel"
        End If
        ' sStyleline is copied from the same LDarts value used in the title, so the title and the
        ' image name always agree.
        sStyleline = udtStyleText.LDarts
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Each recognised case opens and closes its own list row. For any other LDarts value the
        ' step has a title and an image but no numbered list.
        Select Case udtStyleText.LDarts
            Case "Princess"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the side fronts to the front and the side backs to the back.", sBodyText)
                AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
                AppendNumberedListItemHTML("Topstitch seams, if desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case "Shirred"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Make two rows of basting stitches along each side of the panty front.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the side fronts to the front pulling up the basting stitches to fit.", sBodyText)
                AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
                AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
                AppendNumberedListItemHTML("Topstitch seams, if desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
                ' do nothing 
        End Select

        ' The name joins the style line, the text of udtStyleText.ULength and the panel suffix.
        ' For example, "Princess" with a ULength text of "2" and a crotch panel gives
        ' "MaillotPrincessPanties2Panel.png".
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\MAILLOT\Maillot" & sStyleline & "Panties" & udtStyleText.ULength & sLegStyle & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' The title is "Sew " followed by PantyStyle, so an empty PantyStyle leaves just "Sew ". The
    ''' image is fixed.
    ''' </summary>
    Friend Sub SewStringPanties(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.PantyStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the crotch panel to the back crotch seam.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamline to secure.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the leg openings or attach elastic, bias binding, or other decorative trim.", sBodyText)
        AppendNumberedListItemHTML("Attach bias binding to the front and back top edges cutting binding long enough to create ties at the sides.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "PANTIES\StringPanties.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' This is the only Sub that passes "Bloomers" to DollsConstructionNotes. The others that add
    ''' doll notes pass "Panties".
    ''' </summary>
    Friend Sub SewInfantBloomers(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.PantyStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        If gbSmallPatterns Then
            DollsConstructionNotes("Bloomers", sBodyText)
        End If
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the panties along the center front seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the panties along the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the panties along the inseam.", sBodyText)
        AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "PANTIES\InfantBloomers.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' This follows the same seam order as the infant bloomers but joins the side seams instead of
    ''' the inseam, and it adds no doll notes.
    ''' </summary>
    Friend Sub SewShorty(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.PantyStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the panties along the center front seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the panties along the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the panties together at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "PANTIES\Shorty.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' The title comes from LStyle rather than PantyStyle. The image is taken from the PANTS
    ''' folder.
    ''' </summary>
    Friend Sub SewTapPants(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew " & udtStyleText.LStyle
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the pants along the center front seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the pants along the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the pants together at the sideseams and along the inseam.", sBodyText)
        AppendNumberedListItemHTML("Trim seams and clip curves.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "PANTS\TapPants.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' All three seams share one step number and one title. Each seam gets its own label and its
    ''' own list row, opened and closed in turn, and a single image follows the last one.
    ''' </summary>
    Friend Sub SewBoxers(ByRef sBodyText As String)
        giStepCounter += 1
        sStepTitle = "Sew Boxers"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertStepLabelHTML("Sew Center Back Seam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the center back to the side back along the curved seamlines matching the circle marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Clip curved seam to stitching, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamlines to secure.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Sew Sideseams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back together at the sideseams.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamlines to secure.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Sew Inseam", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back together at the inseam.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seamline to secure.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = udtImagePath.GuideSheets & "PANTS\Boxers.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ''' <summary>
    ''' The waistline items are added only for some upper styles. The leg items are always added,
    ''' and the image depends on UStyle.
    ''' </summary>
    Friend Sub SewElasticLegs(ByRef sBodyText As String)
        sStepTitle = "Attach Elastic to Leg Openings"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' When the condition holds, the waistline items come before the leg items in the same
        ' numbered list, so they are numbered first.
        If udtStyleText.UStyle = "Bikini" Or udtStyleText.UStyle = "Bloomers" Then
            AppendNumberedListItemHTML("Cut elastic for waistline as shown in the elastic diagram.", sBodyText)
            ' The overlap wording comes from SetUnitTextPositions, which is given both the "3/8"
            ' and the "1" values.
            AppendNumberedListItemHTML("Overlap the ends of the elastic for the waistline " & SetUnitTextPositions("3/8", "1") & " and stitch together with a zig zag stitch.", sBodyText)
            AppendNumberedListItemHTML("Pin the elastic to the WRONG side of the waistline.", sBodyText)
            AppendNumberedListItemHTML("Stitch through the elastic and fabric to secure to the waistline without stretching to fit.", sBodyText)
            AppendNumberedListItemHTML("Fold the elastic to the WRONG side of the waistline and sew over the inner edge of the elastic stretching the elastic and fabric slightly while sewing.", sBodyText)
        End If
        AppendNumberedListItemHTML("Cut elastic for legs as shown in the elastic diagram.", sBodyText)
        AppendNumberedListItemHTML("Overlap the ends of each piece of elastic for the leg openings " & SetUnitTextPositions("3/8", "1") & " and stitch together with a zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML("Pin the elastic to the WRONG side of the leg opening.", sBodyText)
        AppendNumberedListItemHTML("Stitch through the elastic and fabric to secure to the front leg opening without stretching to fit.", sBodyText)
        AppendNumberedListItemHTML("Stitch through the elastic and fabric to secure to the back leg opening stretching to fit.", sBodyText)
        AppendNumberedListItemHTML("Fold the elastic to the WRONG side of the leg opening and sew over the inner edge of the elastic stretching the elastic and fabric slightly while sewing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The listed leotard-type styles get the maillot elastic image. Bloomers is checked
        ' separately below and gets the same image, and every other value, including "Bikini" and
        ' an empty string, gets the bikini image.
        Select Case udtStyleText.UStyle
            Case "Fitting Leotard", "Maillot", "Body Shaper", "Leotard", "Skirted Leotard"
                sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\MaillotPantiesElastic.png"
            Case Else
                If udtStyleText.UStyle = "Bloomers" Then
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\MaillotPantiesElastic.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\BikiniPantiesElastic.png"
                End If
        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

End Module
