''' <summary>
''' Builds the swimwear part of a sewing guide sheet. Each Friend Sub appends one titled step to the
''' caller's HTML string, choosing instruction sentences and diagram paths from the global style
''' records udtStyle and udtStyleText. Most steps follow the same order: bump giStepCounter, insert
''' an image divider, write the title, open a numbered or bullet list row, append the items, close
''' the row, then place diagrams whose paths join udtImagePath.GuideSheets to a file name assembled
''' from style tokens. The module-level fields are scratch space shared by every method and
''' overwritten on each call, so no value carries meaning from one step to the next. In every method
''' the list open and close calls stay paired around the appended items, and images are placed only
''' after the row is closed.
''' </summary>
Module modGSSwimwear
    ''' <summary>
    ''' Title text for the step being built. Each method sets it before passing it to
    ''' InsertStepTitleHTML or InsertGSHeadingHTML, so its value only matters within a single call.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Full path of a single diagram, rebuilt right before each PlaceImageWithCaptionAboveHTML
    ''' call. Methods that show several diagrams in sequence reuse it, and each assignment replaces
    ''' the one before.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Left path of a side-by-side pair for PlaceImagesTwoWithCaptionHTML. Every branch that uses
    ''' it sets it together with sImageName2 just before that call.
    ''' </summary>
    Private sImageName1 As String
    ''' <summary>
    ''' Right path of a side-by-side pair. Each branch that reads it also assigns sImageName1 in the
    ''' same branch, so a stale pair is never shown.
    ''' </summary>
    Private sImageName2 As String
    ''' <summary>
    ''' Column span, held as text, passed to every CreateNumberedListRowHTML and
    ''' CreateBulletListRowHTML call in this module. All list rows therefore share one width, and
    ''' changing this value changes every step at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ' ****************************************************
    '   SewActivewearSkirt
    '   Date:        6/27/25
    ' ****************************************************
    Friend Sub SewActivewearSkirt(ByRef sBodyText As String)

        ' Computed up front but read only in the Gored image branch below. There it becomes the
        ' first part of the file name, ahead of udtStyleText.WaistFit; the Gathered and Slash
        ' Waist diagrams use fixed names.
        Dim cHemLength As String = GetGSBodiceLength()

        ' Each sewing step advances the shared giStepCounter once, before its divider and title
        ' are emitted. The Cut elastic methods further down leave it unchanged.
        giStepCounter += 1
        ' The title is built from the lower style text. For example, LStyle "Gored" gives "Sew
        ' Gored Skirt".
        sStepTitle = "Sew " & udtStyleText.LStyle & " Skirt"
        ' Takes no sBodyText argument. In each step it is called before the title is inserted.
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' True and sColSpan open a numbered row. It must be closed by EndNumberedListRowHTML
        ' before any diagram is placed, and every method here keeps that pairing.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only the three named skirt texts add items. Any other LStyle text leaves the row empty
        ' between its open and close calls.
        Select Case udtStyleText.LStyle
            Case "Gored"
                ' Gored skirts have princess seams on both halves, so two items are appended,
                ' front before back.
                AppendNumberedListItemHTML(
                    "With RIGHT sides together, stitch the skirt front to the skirt side front along the princess seams.", sBodyText)
                AppendNumberedListItemHTML(
                    "With RIGHT sides together, stitch the skirt back to the skirt side back along the princess seams.", sBodyText)
            Case "Gathered"
                ' The distance in this sentence is whatever text SetUnitTextPositions returns for
                ' the two measurement strings, spliced between the fixed words.
                AppendNumberedListItemHTML(
                    "Baste two rows of ease stitches along the waistline seams.  The first row should be just inside the seam line and the second row should be about " _
                    & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                ' Comes after the basting item, so the stitches are broken at cross seams only
                ' once both rows are in.
                AppendNumberedListItemHTML(
                    "Break the basting stitches at any cross seams.", sBodyText)
            Case "Slash Waist"
                AppendNumberedListItemHTML(
                    "Choose one of the two marked slash lines and cut along the marked line to create the waistline opening.", sBodyText)
        End Select

        ' Closes the row before the diagram. Placing the image before this call would put it
        ' inside the open list.
        EndNumberedListRowHTML(sBodyText)

        ' A second Select on the same LStyle picks the diagram. Its cases mirror the first Select
        ' so the text and the picture agree; an unmatched style places no image.
        Select Case udtStyleText.LStyle
            Case "Gored"
                ' The Gored file name has three parts. For example, a cHemLength of "A" and a
                ' WaistFit of "B" would give DARTS\SKIRT\ABGores8.png under the guide sheet
                ' folder.
                sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\" & cHemLength & udtStyleText.WaistFit & "Gores8.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "Gathered"
                ' Gathered uses one fixed diagram whatever the length or waist fit.
                sImageName = udtImagePath.GuideSheets & "DARTS\SKIRT\Gathered.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "Slash Waist"
                ' Slash Waist takes its diagram from the SKIRTs folder rather than DARTS\SKIRT,
                ' and the name is joined exactly as written.
                sImageName = udtImagePath.GuideSheets & "\SKIRTs\SlashWaistSkirt.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select

    End Sub

    ' ****************************************************
    '   SewTankSwimsuit
    '   Date:        6/5/15     Revised: 10/25/15
    ' ****************************************************
    Friend Sub SewTankSwimsuit(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1

        ' The title joins the upper style and bodice style. UStyle "Maillot" with BodiceStyle "Cut
        ' Out" gives "Sew Maillot Cut Out".
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A single numbered row holds every item for this step, appended in sewing order: skirt
        ' prep, waist seams, body seams, then finishing.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' VB evaluates And before Or, so this reads (UStyle is Tankini and ULength is 1) or
        ' (ULength is 2 and LStyle is above 0). A Tankini with ULength 2 and LStyle 0 skips the
        ' block, while a Maillot with ULength 2 and LStyle 1 enters it. Inside, only the three
        ' named skirt texts add anything.
        If udtStyleText.UStyle = "Tankini" And udtStyle.ULength = 1 Or udtStyle.ULength = 2 And udtStyle.LStyle > 0 Then
            ' Same skirt prep items as SewActivewearSkirt, keyed on the LStyle text rather than
            ' the number tested above.
            Select Case udtStyleText.LStyle
                Case "Gored"
                    AppendNumberedListItemHTML(
                        "With RIGHT sides together, stitch the skirt front to the skirt side front along the princess seams.", sBodyText)
                    AppendNumberedListItemHTML(
                        "With RIGHT sides together, stitch the skirt back to the skirt side back along the princess seams.", sBodyText)
                Case "Gathered"
                    AppendNumberedListItemHTML(
                        "Baste two rows of ease stitches along the waistline seams.  The first row should be just inside the seam line and the second row should be about " _
                        & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                Case "Slash Waist"
                    AppendNumberedListItemHTML(
                        "Choose one of the two marked slash lines and cut along the marked line to create the waistline opening.", sBodyText)
            End Select

        End If
        ' Waist seam items depend on UStyle and ULength together. Only lengths 1 and 2 add them,
        ' and a UStyle other than Maillot or Tankini adds none here.
        Select Case udtStyleText.UStyle
            Case "Maillot"
                ' A maillot with length 1 or 2 has separate upper and lower pieces, so both are
                ' joined at the waist before any other seam.
                Select Case udtStyle.ULength
                    Case 1, 2
                        AppendNumberedListItemHTML(
                            "With RIGHT sides together, stitch lower front to the upper front along the waistline seam.", sBodyText)
                        AppendNumberedListItemHTML(
                            "With RIGHT sides together, stitch lower back to the upper back along the waistline seam.", sBodyText)
                        AppendNumberedListItemHTML(
                            "Trim seams close to stitching.", sBodyText)
                        AppendNumberedListItemHTML(
                            "Topstitch close to the seamline, if desired.", sBodyText)
                End Select
            Case "Tankini"
                ' Tankini waist items also need length 1 or 2; other lengths fall through with
                ' nothing appended.
                Select Case udtStyle.ULength
                    Case 1, 2
                        ' Gathered skirts get pin-and-gather items, because the ease stitches
                        ' basted above are pulled up at this point. Any other skirt text except
                        ' "No Skirt" gets plain stitch items.
                        If udtStyleText.LStyle = "Gathered" Then
                            AppendNumberedListItemHTML(
                                "With RIGHT sides together, pin the skirt front to the bodice front along the waistline seam.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
                            AppendNumberedListItemHTML(
                                "With RIGHT sides together, pin the skirt back to the bodice back along the waistline seam.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Trim seams close to stitching.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Topstitch close to the seamline, if desired.", sBodyText)
                        Else
                            ' "No Skirt" adds no waist seam items, so such a tankini goes straight
                            ' on to the body seams.
                            If udtStyleText.LStyle <> "No Skirt" Then
                                AppendNumberedListItemHTML(
                                    "With RIGHT sides together, stitch skirt front to the bodice front along the waistline seam.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "With RIGHT sides together, stitch skirt back to the bodice back along the waistline seam.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "Trim seams close to stitching.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "Topstitch close to the seamline, if desired.", sBodyText)
                            End If
                        End If
                End Select
        End Select

        ' A Cut Out maillot adds elastic and lapping items for the two front pieces. They come
        ' before the center back and side seams, so the front is one piece by then.
        If udtStyleText.BodiceStyle = "Cut Out" And udtStyleText.UStyle = "Maillot" Then
            AppendNumberedListItemHTML(
                "Attach elastic along the lower edge of the top front and the upper edge of the bottom front.", sBodyText)
            AppendNumberedListItemHTML(
               "Lap the top front over the bottom front matching the marking symbols and sideseams.", sBodyText)
            AppendNumberedListItemHTML(
                "Baste along the sideseams to secure.", sBodyText)
        End If

        ' A single-line If continued onto the next line. Only this call is conditional; the next
        ' statement always runs.
        If udtStyleText.UStyle = "Maillot" Then AppendNumberedListItemHTML(
           "With RIGHT sides together, sew the center back seam.", sBodyText)

        ' Appended for every upper style.
        AppendNumberedListItemHTML(
           "With RIGHT sides together, sew the shoulder and side seams.", sBodyText)

        ' Not applies to CrotchPanel alone, so the crotch seam item appears only for a Maillot
        ' without a crotch panel.
        If Not udtStyle.CrotchPanel And udtStyleText.UStyle = "Maillot" Then AppendNumberedListItemHTML(
           "With RIGHT sides together, sew crotch seam.", sBodyText)
        ' These finishing items are shared by all styles and always come after every seam item.
        AppendNumberedListItemHTML(
            "Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
        AppendNumberedListItemHTML(
            "Clean finish the neckline and armholes or attach elastic as shown below.", sBodyText)
        ' Tankini adds a hem item last, after the neckline and armhole finish.
        If udtStyleText.UStyle = "Tankini" Then AppendNumberedListItemHTML(
            "Clean finish the tankini hem.", sBodyText)
        ' The row is closed before the diagrams, which SwimwearPics places.
        EndNumberedListRowHTML(sBodyText)

        ' Called with no arguments. It runs once the list for this step is complete.
        SwimwearPics()

    End Sub

    ' ****************************************************
    '   SewBallerinaSwimsuit
    '   Date:        6/5/15   Revised:  10/25/15
    ' ****************************************************
    Friend Sub SewBallerinaSwimsuit(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' The title uses UStyle and BodiceStyle, in the same form as the tank step.
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Shoulder seams and the neckline finish come before the front and back laps. The
        ' necklines are therefore finished while the pieces are still open at the sides.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML(
            "With RIGHT sides together, sew the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
        AppendNumberedListItemHTML(
            "Topstitch close to the seamline, if desired.", sBodyText)
        AppendNumberedListItemHTML(
            "Clean finish the front and back necklines or attach elastic as shown in the following sections.", sBodyText)

        ' Right over left is stated for both front and back, so the laps lie the same way on each
        ' side.
        AppendNumberedListItemHTML(
            "With RIGHT sides together, lap the right FRONT over the left FRONT and baste along the sideseam.", sBodyText)
        AppendNumberedListItemHTML(
            "With RIGHT sides together, lap the right BACK over the left BACK and baste along the sideseam.", sBodyText)
        ' Same And/Or grouping as in SewTankSwimsuit: a Tankini with ULength 1, or any style with
        ' ULength 2 and LStyle above 0.
        If udtStyleText.UStyle = "Tankini" And udtStyle.ULength = 1 Or udtStyle.ULength = 2 And udtStyle.LStyle > 0 Then
            Select Case udtStyleText.LStyle
                Case "Gored"
                    AppendNumberedListItemHTML(
                        "With RIGHT sides together, stitch the skirt front to the skirt side front along the princess seams.", sBodyText)
                    AppendNumberedListItemHTML(
                        "With RIGHT sides together, stitch the skirt back to the skirt side back along the princess seams.", sBodyText)
                Case "Gathered"
                    AppendNumberedListItemHTML(
                        "Baste two rows of ease stitches along the waistline seams.  The first row should be just inside the seam line and the second row should be about " _
                        & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                Case "Slash Waist"
                    AppendNumberedListItemHTML(
                        "Choose one of the two marked slash lines and cut along the marked line to create the waistline opening.", sBodyText)
            End Select

        End If
        ' Waist seam items copied from the tank step, so both suits read the same for the same
        ' UStyle and ULength.
        Select Case udtStyleText.UStyle
            Case "Maillot"
                Select Case udtStyle.ULength
                    Case 1, 2
                        AppendNumberedListItemHTML(
                            "With RIGHT sides together, stitch lower front to the upper front along the waistline seam.", sBodyText)
                        AppendNumberedListItemHTML(
                             "With RIGHT sides together, stitch lower back to the upper back along the waistline seam.", sBodyText)
                        AppendNumberedListItemHTML(
                            "Trim seams close to stitching.", sBodyText)
                        AppendNumberedListItemHTML(
                            "Topstitch close to the seamline, if desired.", sBodyText)
                End Select
            Case "Tankini"
                Select Case udtStyle.ULength
                    Case 1, 2
                        If udtStyleText.LStyle = "Gathered" Then
                            AppendNumberedListItemHTML(
                                "With RIGHT sides together, pin the skirt front to the bodice front along the waistline seam.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
                            AppendNumberedListItemHTML(
                                "With RIGHT sides together, pin the skirt back to the bodice back along the waistline seam.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Trim seams close to stitching.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Topstitch close to the seamline, if desired.", sBodyText)
                        Else
                            If udtStyleText.LStyle <> "No Skirt" Then
                                AppendNumberedListItemHTML(
                                    "With RIGHT sides together, stitch skirt front to the bodice front along the waistline seam.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "With RIGHT sides together, stitch skirt back to the bodice back along the waistline seam.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "Trim seams close to stitching.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "Topstitch close to the seamline, if desired.", sBodyText)
                            End If
                        End If
                End Select
        End Select
        ' The side seam item is appended for every style, after any skirt and waist items, closing
        ' the body before the legs and armholes are finished.
        AppendNumberedListItemHTML(
           "With RIGHT sides together, stitch the front to the back along the sideeams.", sBodyText)

        ' The crotch seam appears only for a Maillot without a crotch panel, as in the tank step.
        If Not udtStyle.CrotchPanel And udtStyleText.UStyle = "Maillot" Then AppendNumberedListItemHTML(
           "With RIGHT sides together, sew crotch seam.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
        ' Only the armholes are named here, because the necklines were handled earlier in this
        ' list.
        AppendNumberedListItemHTML(
            "Clean finish the armholes or attach elastic as shown below.", sBodyText)
        ' The tankini hem item is appended after the armhole finish.
        If udtStyleText.UStyle = "Tankini" Then AppendNumberedListItemHTML(
           "Clean finish the tankini hem.", sBodyText)
        ' Closes the row before the diagrams are placed.
        EndNumberedListRowHTML(sBodyText)

        ' The same call as the tank step, made after the list is closed.
        SwimwearPics()

    End Sub

    ' ****************************************************
    '   SewBandeauSwimsuit
    '   Date:        6/5/15    Revised: 10/25/15
    ' ****************************************************
    Friend Sub SewBandeauSwimsuit(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' The title joins UStyle and BodiceStyle, for example "Sew Maillot Halter".
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Same And/Or grouping as the tank and ballerina steps, with the same three skirt prep
        ' texts.
        If udtStyleText.UStyle = "Tankini" And udtStyle.ULength = 1 Or udtStyle.ULength = 2 And udtStyle.LStyle > 0 Then
            Select Case udtStyleText.LStyle
                Case "Gored"
                    AppendNumberedListItemHTML(
                        "With RIGHT sides together, stitch the skirt front to the skirt side front along the princess seams.", sBodyText)
                    AppendNumberedListItemHTML(
                        "With RIGHT sides together, stitch the skirt back to the skirt side back along the princess seams.", sBodyText)
                Case "Gathered"
                    AppendNumberedListItemHTML(
                        "Baste two rows of ease stitches along the waistline seams.  The first row should be just inside the seam line and the second row should be about " _
                        & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                Case "Slash Waist"
                    AppendNumberedListItemHTML(
                        "Choose one of the two marked slash lines and cut along the marked line to create the waistline opening.", sBodyText)
            End Select

        End If
        ' Waist seam items again depend on UStyle together with ULength 1 or 2.
        Select Case udtStyleText.UStyle
            Case "Maillot"
                Select Case udtStyle.ULength
                    Case 1, 2
                        AppendNumberedListItemHTML(
                            "With RIGHT sides together, stitch lower front to the upper front along the waistline seam.", sBodyText)
                        AppendNumberedListItemHTML(
                            "With RIGHT sides together, stitch lower back to the upper back along the waistline seam.", sBodyText)
                        AppendNumberedListItemHTML(
                            "Trim seams close to stitching.", sBodyText)
                        AppendNumberedListItemHTML(
                            "Topstitch close to the seamline, if desired.", sBodyText)
                End Select
            Case "Tankini"
                Select Case udtStyle.ULength
                    Case 1, 2
                        ' Gathered tankini skirts are pinned and gathered to fit; other skirt
                        ' texts are stitched directly, and "No Skirt" adds nothing.
                        If udtStyleText.LStyle = "Gathered" Then
                            AppendNumberedListItemHTML(
                                "With RIGHT sides together, pin the skirt front to the bodice front along the waistline seam.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
                            AppendNumberedListItemHTML(
                                "With RIGHT sides together, pin the skirt back to the bodice back along the waistline seam.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline, pin and stitch.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Trim seams close to stitching.", sBodyText)
                            AppendNumberedListItemHTML(
                                "Topstitch close to the seamline, if desired.", sBodyText)
                        Else
                            If udtStyleText.LStyle <> "No Skirt" Then
                                AppendNumberedListItemHTML(
                                    "With RIGHT sides together, stitch skirt front to the bodice front along the waistline seam.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "With RIGHT sides together, stitch skirt back to the bodice back along the waistline seam.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "Trim seams close to stitching.", sBodyText)
                                AppendNumberedListItemHTML(
                                    "Topstitch close to the seamline, if desired.", sBodyText)
                            End If

                        End If
                End Select
        End Select
        ' The rest of the list splits on Maillot. Maillots get a center back seam and an optional
        ' crotch seam; other upper styles get side seams and, for Tankini, a hem item, before the
        ' bodice finishing items.
        If udtStyleText.UStyle = "Maillot" Then
            ' Halter ties are stitched on before any body seam in both branches, so they are
            ' caught in the bodice first.
            If udtStyleText.BodiceStyle = "Halter" Then AppendNumberedListItemHTML(
                "With RIGHT sides together, stitch the halter ties to the bodice.", sBodyText)
            AppendNumberedListItemHTML(
             "With RIGHT sides together, sew the center back seam.", sBodyText)
            AppendNumberedListItemHTML(
             "With RIGHT sides together, sew the side seams.", sBodyText)
            ' The crotch seam is appended only when there is no crotch panel. This branch already
            ' knows the style is Maillot, so CrotchPanel is the only test.
            If Not udtStyle.CrotchPanel Then AppendNumberedListItemHTML(
            "With RIGHT sides together, sew the crotch seam.", sBodyText)
            AppendNumberedListItemHTML(
            "Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
            AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
            ' Each finishing item is keyed to one BodiceStyle text. A bodice matching none of
            ' Halter, Bandeau or Spaghetti Strap ends the list with no finishing item.
            If udtStyleText.BodiceStyle = "Halter" Then AppendNumberedListItemHTML(
               "Finish the front and back neckline, armholes, and ties or attach elastic as shown below.", sBodyText)
            If udtStyleText.BodiceStyle = "Bandeau" Then AppendNumberedListItemHTML(
             "Clean finish the neckline or attach elastic as shown below.", sBodyText)
            ' Spaghetti Strap gets three items from three separate tests of the same condition, in
            ' the order finish, make straps, attach straps.
            If udtStyleText.BodiceStyle = "Spaghetti Strap" Then AppendNumberedListItemHTML(
               "Finish the front and back neckline and armholes or attach elastic as shown below.", sBodyText)
            If udtStyleText.BodiceStyle = "Spaghetti Strap" Then AppendNumberedListItemHTML(
               "Make straps from fashion fabric as shown below or purchase straps, ribbon, or trim.", sBodyText)
            If udtStyleText.BodiceStyle = "Spaghetti Strap" Then AppendNumberedListItemHTML(
                "Attach straps to the front and back bodice neckline and adjust as desired.", sBodyText)
        Else
            ' Non-maillot branch: halter ties first, then side seams. There is no center back or
            ' crotch item here.
            If udtStyleText.BodiceStyle = "Halter" Then AppendNumberedListItemHTML(
                "With RIGHT sides together, stitch the halter ties to the bodice.", sBodyText)
            AppendNumberedListItemHTML(
                "With RIGHT sides together, sew the side seams.", sBodyText)
            AppendNumberedListItemHTML(
                "Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
            AppendNumberedListItemHTML(
                "Trim seams close to stitching.", sBodyText)
            ' The tankini hem comes before the bodice finishing items in this branch; the maillot
            ' branch has no hem item.
            If udtStyleText.UStyle = "Tankini" Then AppendNumberedListItemHTML(
               "Clean finish the tankini hem.", sBodyText)
            If udtStyleText.BodiceStyle = "Halter" Then AppendNumberedListItemHTML(
               "Finish the front and back neckline, armholes, and ties or attach elastic as shown below.", sBodyText)
            If udtStyleText.BodiceStyle = "Bandeau" Then AppendNumberedListItemHTML(
              "Clean finish the neckline or attach elastic as shown below.", sBodyText)
            ' As in the maillot branch, Spaghetti Strap adds its make and attach strap items
            ' through two separate tests.
            If udtStyleText.BodiceStyle = "Spaghetti Strap" Then AppendNumberedListItemHTML(
               "Make straps from fashion fabric as shown below or purchase straps, ribbon, or trim.", sBodyText)
            If udtStyleText.BodiceStyle = "Spaghetti Strap" Then AppendNumberedListItemHTML(
                "Attach straps to the front and back bodice neckline and adjust as desired.", sBodyText)
        End If

        ' Closes the row before SwimwearPics places the diagrams.
        EndNumberedListRowHTML(sBodyText)

        ' The same diagram call the tank and ballerina steps end with.
        SwimwearPics()

    End Sub

    ' ****************************************************
    '   SewInsetBraTop
    '   Date:        6/3/15    
    ' ****************************************************
    Friend Sub SewInsetBraTop(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' The title follows the same UStyle and BodiceStyle pattern.
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' This step is split under two labels. Each label has its own numbered row, opened and
        ' closed before the next label is inserted, so the second list is separate from the first.
        InsertStepLabelHTML("Sew Seams", sBodyText)
        ' The first row covers the seams only.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML(
            "With RIGHT sides together, sew the side seams.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The second label starts a fresh numbered row for the straps.
        InsertStepLabelHTML("Make Straps", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML(
            "With RIGHT sides together, stitch around the strap leaving a small opening for turning.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
        ' The straps are turned after trimming, and the turning opening is closed last.
        AppendNumberedListItemHTML(
            "Turn each strap right side out and slip stitch the opening closed.", sBodyText)
        ' No diagram follows. The step ends with the strap list.
        EndNumberedListRowHTML(sBodyText)
    End Sub

    ' ****************************************************
    '   SewGatheredBand 
    '   Date:        6/3/15     Revised: 10/25/15
    ' ****************************************************
    Friend Sub SewGatheredBand(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' The title follows the same UStyle and BodiceStyle pattern.
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Basting is listed first because the next item pulls those stitches up to fit the backs
        ' at the side seams.
        AppendNumberedListItemHTML(
            "Make two rows of basting stitches on each side of the front.", sBodyText)
        AppendNumberedListItemHTML(
            "With RIGHT sides together, sew the backs to the front at the sideseams pulling up the basting stitches to fit.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
        ' The band is finished on all sides before the loop, closure and straps are added.
        AppendNumberedListItemHTML(
            "Clean finish gathered band on all sides.", sBodyText)
        AppendNumberedListItemHTML(
            "Make a loop as desired and attach around the center front.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach desired closure at center back.", sBodyText)
        AppendNumberedListItemHTML(
            "Make straps from fashion fabric as shown below or purchase straps, ribbon, or trim.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach straps to the front and back bodice neckline and adjust as desired.", sBodyText)
        ' Closes the single row before both diagrams.
        EndNumberedListRowHTML(sBodyText)

        ' Two diagrams are shown in order with a divider between them. sImageName is reassigned
        ' before each call.
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniGatheredBand1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' The divider separates the two band pictures and is not repeated after the last one.
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniGatheredBand2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ' ****************************************************
    '   SewHorizontalBra
    '   Date:        6/3/15    Revised: 10/25/15
    ' ****************************************************
    Friend Sub SewHorizontalBra(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' The title follows the same UStyle and BodiceStyle pattern.
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Three labelled sections follow. Each opens and closes its own numbered row before the
        ' next label.
        InsertStepLabelHTML("Make Front", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The cups are joined, then the center front, so the front is one piece before the back is
        ' sewn on at the sides.
        AppendNumberedListItemHTML(
            "With RIGHT sides together, sew the upper bra cup to the lower bra cup.", sBodyText)
        AppendNumberedListItemHTML(
            "With RIGHT sides together, stitch the center front seam.", sBodyText)
        AppendNumberedListItemHTML(
            "With RIGHT sides together, sew the bra back to the bra front at the sideseams.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch all seam allowances together with overlock or zig zag stitch.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim seams close to stitching.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The elastic section follows the seams because the elastic goes along the finished
        ' neckline and waistline edges.
        InsertStepLabelHTML("Attach Elastic to Neckline and Waistline", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML(
            "Cut elastic for neckline and and waistline as shown in the elastic diagram.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach elastic to the neckline and waistlines stretching where shown on the elastic diagram.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The closure and straps come last, after the edges carry their elastic.
        InsertStepLabelHTML("Closure and Straps", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML(
            "Attach desired closure at center back.", sBodyText)
        AppendNumberedListItemHTML(
            "Make straps from fashion fabric as shown below or purchase straps, ribbon, or trim.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach straps and adjust as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Two fixed diagrams with a divider between them, as in the gathered band step.
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniHorizontalBand1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniHorizontalBand2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ' ****************************************************
    '   SewBraTop 
    '   Date:        5/17/15   Revised:  10/18/15
    ' ****************************************************
    Friend Sub SewBraTop(ByRef sBodyText As String)
        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' The title follows the same UStyle and BodiceStyle pattern.
        sStepTitle = "Sew " & udtStyleText.UStyle & " " & udtStyleText.BodiceStyle
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' Only one label and one row are used here, unlike the other labelled bra steps.
        InsertStepLabelHTML("Make Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The lining is sewn with an opening left, so the next two items can turn the top and
        ' close it with topstitching.
        AppendNumberedListItemHTML(
            "With RIGHT sides together, stitch the bra top lining to the bra top leaving an opening for turning.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim the seams and clip the curves.", sBodyText)
        AppendNumberedListItemHTML(
            "Turn the bra top right side out and topstitch to close the opening.", sBodyText)
        AppendNumberedListItemHTML(
            "Make a loop as desired and attach around the center front.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach desired closure at center back.", sBodyText)
        AppendNumberedListItemHTML(
            "Make straps from fashion fabric as shown below or purchase straps, ribbon, or trim.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach straps to the front and back bodice neckline and adjust as desired.", sBodyText)

        ' Closes the row before the single diagram.
        EndNumberedListRowHTML(sBodyText)

        ' This diagram is taken from the SHIRTS folder rather than SWIMWEAR.
        sImageName = udtImagePath.GuideSheets & "SHIRTS\BraTop.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ' ****************************************************
    '   SewSeamlessBikini
    '   Date:        6/3/15    Revised:  10/18/15
    ' ****************************************************
    Friend Sub SewSeamlessBikini(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1

        ' A fixed title that reads nothing from the style records.
        sStepTitle = "Sew Seamless Bikini Bra"
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The note goes after the title and before the list opens, so it reads as a lead-in to the
        ' numbered items.
        InsertGSNoteHTML("The seamless bikini bra is gathered into a bias binding on the top and bottom of the front bra cups.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The binding lengths are not computed here. The item points to the measurements in the
        ' style summary.
        AppendNumberedListItemHTML(
            "Cut the bias binding for the top and bottom according to the measurements provided in your style summary.", sBodyText)
        ' Lining is optional. Once basted, the cup and lining count as one layer for every later
        ' item.
        AppendNumberedListItemHTML(
            "If the bra cups are to be lined, baste the left and right bra cup lining pieces to the left and right bra cups and treat as one layer for subsequent instructions.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch the back to the bra cup at the sideseams.", sBodyText)
        AppendNumberedListItemHTML(
            "Finish the seam allowances as desired.", sBodyText)
        ' Basting through the circle markings comes before the binding, because the cup is
        ' gathered between those circles to fit it.
        AppendNumberedListItemHTML(
            "Sew a basting line through each of the three sets of circle markings.", sBodyText)
        AppendNumberedListItemHTML(
            "Pin the wrong side of the bias binding to the wrong side of the top edges of the left and right sides of the bra gathering the bra cup between the circles to fit the bias binding.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch the binding to the top edge. Trim the seam allowances.", sBodyText)
        AppendNumberedListItemHTML(
            "Roll the bias binding over the seam allowances to the outside of the bra.", sBodyText)
        AppendNumberedListItemHTML(
            "Topstitch close to the edge of the bias binding.", sBodyText)
        ' The lower edge repeats the top-edge items, so it is one item instead of four.
        AppendNumberedListItemHTML(
            "Repeat to bind the lower edges of the bra.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch the center front seam together and finish the seam allowance as desired.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach the back closure.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach the straps where desired.", sBodyText)
        ' Closes the row before the three diagrams.
        EndNumberedListRowHTML(sBodyText)

        ' Three fixed diagrams in order, with a divider after the first and second but none after
        ' the last.
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniSeamless1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniSeamless2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()

        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniSeamless3.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub

    ' ****************************************************
    '   SewStringBikini
    '   Date:        6/3/15    Revised:  10/25/15
    ' ****************************************************
    Friend Sub SewStringBikini(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' A fixed title that reads nothing from the style records.
        sStepTitle = "Sew String Bikini"
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML(
            "Clean finish right and left sides of both bra sections or attach lining, as desired.", sBodyText)
        ' The casing is made before the tie is threaded through it in the last item.
        AppendNumberedListItemHTML(
            "Turn up the lower edge and stitch to create a casing.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach straps.", sBodyText)
        AppendNumberedListItemHTML(
            "Insert tie through casing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' One fixed diagram, placed after the list is closed.
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\BIKINI\BikiniString.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ' ****************************************************
    '   SewSwimwearPrincessSeams
    '   Date:        6/3/15    Revised: 10/18/15
    ' ****************************************************
    Friend Sub SewSwimwearPrincessSeams(ByRef sBodyText As String)

        ' Counted before the title, as in the other Sew methods.
        giStepCounter += 1
        ' A fixed title. The items cover both front and back princess seams.
        sStepTitle = "Sew Princess Seams"
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The side front lies on top for the front seam, and the side back on top for the back
        ' seam two items later.
        AppendNumberedListItemHTML(
            "With RIGHT sides together and the SIDE front on top, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendNumberedListItemHTML(
            "With RIGHT sides together and the SIDE back on top, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML(
            "Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
        AppendNumberedListItemHTML(
            "Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML(
            "Press the princess seams flat.", sBodyText)
        ' Closes the row before SwimwearPrincessPics places the diagrams.
        EndNumberedListRowHTML(sBodyText)

        ' Called with no arguments, once the list is complete.
        SwimwearPrincessPics()
    End Sub

    ' ****************************************************
    '   SewBodiceElastic
    '   Date:        6/3/15    Revised: 8/20/15
    ' ****************************************************
    Friend Sub SewBodiceElastic(ByRef sBodyText As String)

        ' Front style token for the diagram file name. Body Shaper uses a fixed token; every other
        ' style takes the value GetGSFrontStyle returns.
        Dim cBodiceFrontStyle As String
        ' Starts empty, so only the Body Shaper branch adds a fit token to the file names.
        Dim cBodiceFrontFit As String = ""

        If udtStyleText.UStyle = "Body Shaper" Then
            cBodiceFrontStyle = "BodyShaper"
            ' Replace with start position 1 and no count removes every space, so a two-word
            ' Styleline such as "Aa Bb" becomes "AaBb" for the file name.
            cBodiceFrontFit = Replace(udtStyleText.Styleline, " ", String.Empty, 1)
        Else
            cBodiceFrontStyle = GetGSFrontStyle()
        End If

        ' Bandeau titles and items mention only the neckline. Every other bodice text gets
        ' neckline and armholes in both the title and the items.
        Select Case udtStyleText.BodiceStyle
            Case "Bandeau"
                sStepTitle = "Attach Elastic to Neckline"
            Case Else
                sStepTitle = "Attach Elastic to Neckline and Armholes"
        End Select
        ' Counted after the title is chosen but before anything is emitted, which keeps the same
        ' output order as the other steps.
        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Joining each piece of elastic into a loop comes first for every bodice style.
        AppendNumberedListItemHTML(
            "Overlap the ends of each piece of elastic " & SetUnitTextPositions("3/8", "1") & " and stitch together with a zig zag stitch.", sBodyText)

        ' The same Bandeau test as the title, so the items always match the title.
        Select Case udtStyleText.BodiceStyle
            Case "Bandeau"
                AppendNumberedListItemHTML(
                    "Pin the elastic to the WRONG side of the front and back neckline.", sBodyText)
                AppendNumberedListItemHTML(
                    "Stitch through the elastic and fabric using a ZIGZAG or stretch stitch stretching to fit where shown in the elastic diagram.", sBodyText)
                AppendNumberedListItemHTML(
                   "Fold the elastic to the WRONG side of the neckline and sew over the inner edge of the elastic stretching the elastic and fabric slightly while sewing.", sBodyText)
            Case Else
                AppendNumberedListItemHTML(
                    "Pin the elastic to the WRONG side of the front and back neckline neckline and armholes.", sBodyText)
                AppendNumberedListItemHTML(
                    "Stitch through the elastic and fabric using a ZIGZAG or stretch stitch stretching to fit where shown in the elastic diagram.", sBodyText)
                AppendNumberedListItemHTML(
                    "Fold the elastic to the WRONG side of the neckline and armholes and sew over the inner edge of the elastic stretching the elastic and fabric slightly while sewing.", sBodyText)
        End Select
        ' Closes the row before the diagrams.
        EndNumberedListRowHTML(sBodyText)

        ' The Bikini prefix is added only after the text list, so it affects file names alone.
        ' Only the Halter, Spaghetti Strap and Else cases read it. For example, front style
        ' "Straight" becomes "BikiniStraight".
        If udtStyleText.UStyle = "Bikini" Then cBodiceFrontStyle = "Bikini" & cBodiceFrontStyle

        Select Case udtStyleText.BodiceStyle
            Case "Flounced"
                ' Flounced uses one fixed tank diagram whatever the upper style or front style.
                sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\TankAttachElastic.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case "Halter", "Spaghetti Strap"
                ' Halter and Spaghetti Strap show two numbered diagrams one after the other. A
                ' Bikini with front style "Straight" and no fit token gives
                ' BikiniStraightAttachElastic1.png followed by BikiniStraightAttachElastic2.png.
                sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & cBodiceFrontStyle & cBodiceFrontFit & "AttachElastic1.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & cBodiceFrontStyle & cBodiceFrontFit & "AttachElastic2.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            ' Ballerina and One Shoulder share one picture chosen only by whether UStyle is
            ' Bikini. The front style and fit tokens are not used.
            Case "Ballerina", "One Shoulder"
                If udtStyleText.UStyle = "Bikini" Then
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\BikiniOneShoulderAttachElastic.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\OneShoulderAttachElastic.png"
                End If
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case Else
                ' The default name joins front style, fit and a fixed suffix. For example, UStyle
                ' "Body Shaper" with Styleline "Aa Bb" gives BodyShaperAaBbAttachElastic.png.
                sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & cBodiceFrontStyle & cBodiceFrontFit & "AttachElastic.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select

    End Sub
    ''' <summary>
    ''' Emits a standalone step for covering narrow elastic with fabric. It uses fixed text and one
    ''' fixed diagram and reads no style fields.
    ''' </summary>
    Friend Sub MakeElasticStraps(ByRef sBodyText As String)

        sStepTitle = "Make Covered Elastic Straps"
        ' Counted like the other Sew steps, even though this step has no style-specific content.
        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The width range is built from two SetUnitTextPositions calls, joined by fixed words.
        InsertGSNoteHTML("This technique works best for narrow elastic - " & SetUnitTextPositions("1/4", "0.6") & " to " _
            & SetUnitTextPositions("3/8", "1") & " wide .", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML(
            "Cut swimwear elastic to the required length.", sBodyText)
        ' The strip length matches the elastic, and its width is four times the elastic width,
        ' which allows for the two folds described below.
        AppendNumberedListItemHTML(
            "Cut a strip of stretch fabric to the same length as the elastic and four times the width of the elastic.", sBodyText)
        ' The elastic is attached without stretching, so the finished strap length matches the cut
        ' length.
        AppendNumberedListItemHTML(
            "Using a narrow zigzag or stretch stitch and without stretching the elastic, attach the elastic to the WRONG side of the fabric along one long raw edge.", sBodyText)
        AppendNumberedListItemHTML(
            "Fold the elastic over toward the WRONG side of the fabric twice sandwiching the elastic snugly between the layers.", sBodyText)
        AppendNumberedListItemHTML(
            "Using a narrow zigziag or stretch stitch, stitch down the center of the strap to secure.", sBodyText)
        AppendNumberedListItemHTML(
            "Trim the excess fabric on the back of the strap close to the stitching line.", sBodyText)
        AppendNumberedListItemHTML(
            "Attach strap adjusters as described below, if desired.", sBodyText)

        ' Closes the row before the single diagram.
        EndNumberedListRowHTML(sBodyText)

        ' One fixed diagram for every style.
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\ElasticStraps.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ' ****************************************************
    '   CutSwimwearElastic
    '   Date:        3/3/15
    '  Revised: 8/20/15
    '           10/18/15
    ' ****************************************************
    Friend Sub CutSwimwearElastic(ByRef sBodyText As String)
        ' Stays empty when LeotardLegStyle is 4, which drops the "Panties" token from the file
        ' names below.
        Dim cPantiesStyle As String = ""
        ' Becomes "Panel" when there is a crotch panel and stays empty otherwise.
        Dim cCrotchPanel As String = ""
        ' The UStyle with spaces removed, used both in the Select cases and in file names. "Body
        ' Shaper" becomes "BodyShaper", which is why the cases below test that spelling.
        Dim cUStyle As String = Replace(udtStyleText.UStyle, " ", String.Empty, 1)
        ' Front style token. It both chooses the bullet set and forms part of the diagram names.
        Dim cFrontStyle As String = GetGSFrontStyle()
        Dim cShelfBraStyle As String = ""

        ' Body Shaper replaces the front style with its Styleline, spaces removed, so the title
        ' and the file names use that instead.
        If udtStyleText.UStyle = "Body Shaper" Then cFrontStyle = Replace(udtStyleText.Styleline, " ", String.Empty, 1)
        ' This token affects only the Else-style diagram names below. The bullet list tests
        ' udtStyle.ShelfBra directly.
        If udtStyle.ShelfBra Then cShelfBraStyle = "ShelfBra"

        ' The title uses udtStyleText.UStyle, so "Body Shaper" keeps its space here. For example:
        ' "Cut Elastic for Maillot Straight".
        sStepTitle = "Cut Elastic for " & udtStyleText.UStyle & " " & cFrontStyle

        ' This method emits a heading rather than a numbered step title and leaves giStepCounter
        ' unchanged.
        InsertImageDivider()
        InsertGSHeadingHTML(sStepTitle, sBodyText)

        InsertGSNoteHTML("Cut elastic as shown in the elastic diagram below.", sBodyText)
        ' A bullet row, closed later by EndBulletListRowHTML rather than the numbered-row call.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The bullets depend on front style, and the arrow colour groups them: GetArrowColor for
        ' neckline and armholes, gray for shelf bra, panty waist and cut outs, green for leg
        ' openings, gold for ties and straps.
        Select Case cFrontStyle

            ' Straight and VeeFront always list the shelf bra and both leg openings, without
            ' testing ShelfBra or the leg style.
            Case "Straight", "VeeFront"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured front neckline", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured back neckline", sBodyText)
                AppendBulletItemHTMLArrow("gray", "Shelf Bra - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured bra shelf hemline", sBodyText)
                AppendBulletItemHTMLArrow("green", "Front Leg Opening - cut elastic the same length as measured front leg opening", sBodyText)
                AppendBulletItemHTMLArrow("green", "Back Leg Opening - cut elastic " & SetUnitTextPositions("2", "5") & " less than measuremend back leg opening", sBodyText)
            ' Bandeau has neckline bullets but no armhole bullets. Its extra bullets depend on the
            ' upper style.
            Case "Bandeau"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured front neckline", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured back neckline", sBodyText)
                ' Maillot adds a shelf bra bullet when one is chosen. Tankini adds the same bullet
                ' plus a panty waist. Bikini adds only the panty waist. Any other cUStyle adds
                ' nothing here.
                Select Case cUStyle
                    Case "Maillot"
                        If udtStyle.ShelfBra Then
                            AppendBulletItemHTMLArrow("gray", "Shelf Bra - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured bra shelf hemline", sBodyText)
                        End If
                    Case "Tankini"
                        If udtStyle.ShelfBra Then
                            AppendBulletItemHTMLArrow("gray", "Shelf Bra - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured bra shelf hemline", sBodyText)
                        End If
                        AppendBulletItemHTMLArrow("gray", "Panty Waistline - cut elastic the same length as measured front and back waistline", sBodyText)
                    Case "Bikini"
                        AppendBulletItemHTMLArrow("gray", "Panty Waistline - cut elastic the same length as measured front and back waistline", sBodyText)
                End Select
                ' Comparison binds tighter than Not, so the leg bullets appear unless
                ' LeotardLegStyle equals 4.
                If Not udtStyle.LeotardLegStyle = 4 Then
                    AppendBulletItemHTMLArrow("green", "Front Leg Opening - cut elastic the same length as measured front leg opening", sBodyText)
                    AppendBulletItemHTMLArrow("green", "Back Leg Opening - cut elastic " & SetUnitTextPositions("2", "5") & " less than measuremend back leg opening", sBodyText)
                End If

            ' This label contains a space, so it can only match a value from GetGSFrontStyle. A
            ' Body Shaper Styleline reaches this Select with its spaces already removed.
            Case "Cut Out"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured front neckline", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured back neckline", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Armholes  - cut elastic " & SetUnitTextPositions("1/2", "1.25") & " less than measured front armhole", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Armholes  - cut elastic " & SetUnitTextPositions("1/2", "1.25") & " less than measured back armhole", sBodyText)
                If Not udtStyle.LeotardLegStyle = 4 Then
                    AppendBulletItemHTMLArrow("green", "Front Leg Opening - cut elastic the same length as measured front leg opening", sBodyText)
                    AppendBulletItemHTMLArrow("green", "Back Leg Opening - cut elastic " & SetUnitTextPositions("2", "5") & " less than measured back leg opening", sBodyText)
                End If
                ' The cut out bullet comes last, after the leg bullets, whatever the leg style.
                AppendBulletItemHTMLArrow("gray", "Upper and Lower Cut Out  - cut elastic " & SetUnitTextPositions("1/2", "1.25") & " less than measured upper and lower cut outs", sBodyText)

            ' Every other front style gets neckline and armhole bullets, then extras chosen by
            ' cUStyle.
            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured front neckline", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neckline - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured back neckline", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Armholes  - cut elastic " & SetUnitTextPositions("1/2", "1.25") & " less than measured front armhole", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Armholes  - cut elastic " & SetUnitTextPositions("1/2", "1.25") & " less than measured back armhole", sBodyText)
                Select Case cUStyle
                    ' BodyShaper here is the space-free form from cUStyle, so it matches "Body
                    ' Shaper".
                    Case "Maillot", "BodyShaper", "Leotard"
                        If udtStyle.ShelfBra Then
                            AppendBulletItemHTMLArrow("gray", "Shelf Bra - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured bra shelf hemline", sBodyText)
                        End If
                    Case "Tankini"
                        If udtStyle.ShelfBra Then
                            AppendBulletItemHTMLArrow("gray", "Shelf Bra - cut elastic " & SetUnitTextPositions("1", "2.5") & " less than measured bra shelf hemline", sBodyText)
                        End If
                        AppendBulletItemHTMLArrow("gray", "Panty Waistline - cut elastic the same length as measured front and back waistline", sBodyText)
                    Case "Bikini"
                        AppendBulletItemHTMLArrow("gray", "Panty Waistline - cut elastic the same length as measured front and back waistline", sBodyText)
                End Select
                ' This groups as (not leg style 4) And (PantyStyle is not String Bikini). Either
                ' condition alone drops both leg bullets.
                If Not udtStyle.LeotardLegStyle = 4 And udtStyleText.PantyStyle <> "String Bikini" Then
                    AppendBulletItemHTMLArrow("green", "Front Leg Opening - cut elastic the same length as measured front leg opening", sBodyText)
                    AppendBulletItemHTMLArrow("green", "Back Leg Opening - cut elastic " & SetUnitTextPositions("2", "5") & " less than measured back leg opening", sBodyText)
                End If
                ' Halter ties and spaghetti straps get gold bullets that say no elastic is needed,
                ' so the list still accounts for those edges.
                If udtStyleText.BodiceStyle = "Halter" Then
                    AppendBulletItemHTMLArrow("gold", "Ties - no elastic - clean finish or line ties or cut from decorative material", sBodyText)
                End If
                If udtStyleText.BodiceStyle = "Spaghetti Strap" Then
                    AppendBulletItemHTMLArrow("gold", "Staps - no elastic - clean finish or line straps or cut from decorative material", sBodyText)
                End If
        End Select
        ' Closes the bullet row before the diagrams.
        EndBulletListRowHTML(sBodyText)

        ' File name tokens. With leg style 4 and a crotch panel, for example, cPantiesStyle stays
        ' empty and cCrotchPanel is "Panel", so the panty diagram becomes MaillotElasticPanel.png.
        If Not udtStyle.LeotardLegStyle = 4 Then cPantiesStyle = "Panties"
        If udtStyle.CrotchPanel Then cCrotchPanel = "Panel"
        ' The diagram choice keys on cUStyle first, then on front style or panty style.
        Select Case cUStyle

            Case "Maillot", "BodyShaper", "Leotard"
                Select Case cFrontStyle
                    ' A Cut Out on a maillot-type style gets one combined diagram with no separate
                    ' panty picture.
                    Case "Cut Out"
                        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\MaillotElasticCutOut.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case "Straight", "VeeFront"
                        ' Example: cUStyle "Maillot", front "Straight", leg style not 4 and a
                        ' crotch panel give MaillotElasticStraight.png beside
                        ' MaillotElasticPantiesPanel.png. For BodyShaper or Leotard the left name
                        ' starts with that style, while the right name keeps the Maillot prefix.
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & cUStyle & "Elastic" & cFrontStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & "MaillotElastic" & cPantiesStyle & cCrotchPanel & ".png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                    Case Else
                        ' Other fronts name the left diagram by front style plus the shelf bra
                        ' token. For example, "Bandeau" with a shelf bra gives
                        ' BandeauElasticShelfBra.png.
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & cFrontStyle & "Elastic" & cShelfBraStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & "MaillotElastic" & cPantiesStyle & cCrotchPanel & ".png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                End Select
            Case "Tankini"
                ' A Tankini with String Bikini panties gets one diagram named from the tankini and
                ' front style, such as TankiniElasticStraight.png.
                If udtStyleText.PantyStyle = "String Bikini" Then
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & cUStyle & "Elastic" & cFrontStyle & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Else
                    ' A Shorty panty gets no diagram at all. Any other panty style pairs the front
                    ' diagram with the Bikini panty diagram.
                    If udtStyleText.PantyStyle <> "Shorty" Then
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & cFrontStyle & "Elastic" & cShelfBraStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\" & "BikiniElastic" & cPantiesStyle & cCrotchPanel & ".png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                    End If
                End If
            ' Every remaining style uses the BikiniElastic prefix on both names, with the same
            ' String Bikini and Shorty rules as the tankini branch.
            Case Else
                If udtStyleText.PantyStyle = "String Bikini" Then
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\BikiniElastic" & cFrontStyle & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Else
                    If udtStyleText.PantyStyle <> "Shorty" Then
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\BikiniElastic" & cFrontStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\BikiniElastic" & cPantiesStyle & cCrotchPanel & ".png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                    End If
                End If
        End Select

    End Sub
    ' ****************************************************
    '   CutPantyElastic
    '   Date:        3/8/15    Revised: 3/24/15
    '  Revised: 8/20/15
    ' ****************************************************
    Friend Sub CutPantyElastic(ByRef sBodyText As String)
        ' Holds "Panel" or nothing, and is the only variable part of the diagram name.
        Dim cPantiesStyle As String = ""
        ' Only Leotard gets a leg-only title; every other upper style gets the panty title.
        If udtStyleText.UStyle = "Leotard" Then
            sStepTitle = "Cut Leotard Leg Elastic"
        Else
            sStepTitle = "Cut Panty Elastic"
        End If
        ' Like CutSwimwearElastic, this emits a heading and leaves giStepCounter unchanged.
        InsertImageDivider()

        InsertGSHeadingHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Cut elastic as shown in the elastic diagram below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Leotards get no waistline bullet; every other upper style gets one, in the GetArrowColor
        ' colour.
        If udtStyleText.UStyle <> "Leotard" Then
            AppendBulletItemHTMLArrow(GetArrowColor(), "Waistline - cut elastic the same length as measured front and back waistline", sBodyText)
        End If
        ' This groups as (not leg style 4) Or (PantyStyle is not Shorty), so the leg bullets are
        ' dropped only when LeotardLegStyle is 4 and PantyStyle is Shorty together. The front leg
        ' bullet uses GetArrowColor, while the back leg uses green.
        If Not udtStyle.LeotardLegStyle = 4 Or udtStyleText.PantyStyle <> "Shorty" Then
            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Leg Opening - cut elastic the same length as measured front leg opening", sBodyText)
            AppendBulletItemHTMLArrow("green", "Back Leg Opening - cut elastic " & SetUnitTextPositions("2", "5") & " less than measuremend back leg opening", sBodyText)
        End If
        ' Closes the bullet row before the single diagram.
        EndBulletListRowHTML(sBodyText)
        If udtStyle.CrotchPanel Then cPantiesStyle = "Panel"
        ' Example: a Leotard with a crotch panel gives MaillotElasticPantiesPanel.png, and a
        ' non-Leotard without one gives BikiniElasticPanties.png.
        If udtStyleText.UStyle = "Leotard" Then
            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\MaillotElasticPanties" & cPantiesStyle & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\ELASTIC\BikiniElasticPanties" & cPantiesStyle & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub
    ' ****************************************************
    '   AttachSwimwearLining   
    '   Date:         10/24/15   
    ' ****************************************************
    Friend Sub AttachSwimwearLining(ByRef sBodyText As String)
        ' Each c variable is a file name token that stays empty unless its condition below sets
        ' it, so the names shrink when a feature is absent.
        Dim cPantiesStyle As String = ""
        Dim cCrotchPanel As String = ""
        ' Front style token that opens most of the lining diagram names.
        Dim cFStyle As String = GetGSFrontStyle()
        Dim cTStyle As String = ""
        Dim cULength As String = ""
        Dim cLDarts As String = ""
        Dim cPrincess As String = ""

        sStepTitle = "Attach Lining"
        ' Counted like the other Sew steps, after the title is set.
        giStepCounter += 1

        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Front darts above zero add a second pin item for the side front and side back linings.
        If udtStyle.FDarts > 0 Then
            AppendNumberedListItemHTML(
                "With WRONG sides together, pin the front lining to the front and the back lining to the back.", sBodyText)
            AppendNumberedListItemHTML(
                "With WRONG sides together, pin the side front lining to the side front and the side back lining to the side back.", sBodyText)
        Else
            AppendNumberedListItemHTML(
                "With WRONG sides together, pin the front lining to the front and the back lining to the back.", sBodyText)
        End If
        ' Basting inside the seam allowance is listed for every style, so lining and shell are
        ' handled as one layer afterwards.
        AppendNumberedListItemHTML(
            "Baste around each pattern inside the seam allowance.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Order matters here: the "Panel" token set for a crotch panel is replaced by "LittleBoy"
        ' whenever LeotardLegStyle is 4, so leg style 4 wins even when there is a panel.
        If Not udtStyle.LeotardLegStyle = 4 Then cPantiesStyle = "Panties"
        If udtStyle.CrotchPanel Then cCrotchPanel = "Panel"
        If udtStyle.LeotardLegStyle = 4 Then cCrotchPanel = "LittleBoy"
        ' Set only for Tankini, so in the Maillot branch below this token is always empty.
        If udtStyleText.UStyle = "Tankini" Then cTStyle = "Tankini"
        ' Front darts above zero add "Princess" after the front style in every bodice name.
        If udtStyle.FDarts > 0 Then cPrincess = "Princess"
        ' Length text is used only for lengths 1 and 2. The next line then forces any Bikini to
        ' "Empire", whatever its length.
        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then cULength = udtStyleText.ULength
        If udtStyleText.UStyle = "Bikini" Then cULength = "Empire"

        ' Lower darts add their text token only to the panty names.
        If udtStyle.LDarts > 0 Then cLDarts = udtStyleText.LDarts
        ' Diagram choice keys on the upper style text, then on bodice or panty style.
        Select Case udtStyleText.UStyle
            Case "Maillot"
                Select Case udtStyleText.BodiceStyle
                    ' Flounced uses a fixed bodice and panty pair and ignores every token.
                    Case "Flounced"
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\TankEmpire.png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\PantiesEmpire.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                    ' Cut Out and Plunge get one combined picture that includes the crotch token.
                    ' The tankini token is empty here, so the name starts with the front style.
                    Case "Cut Out", "Plunge"
                        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cFStyle & cPrincess & cULength & cCrotchPanel & ".png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case Else
                        ' Lengths 1 and 2 split bodice and panty into two pictures; other lengths
                        ' use one combined picture. For example, front "Straight" with front
                        ' darts, ULength 3, a crotch panel and leg style not 4 gives
                        ' StraightPrincessPanel.png.
                        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                            sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cFStyle & cPrincess & cULength & ".png"
                            ' The panty name joins the panty, lower dart, length and crotch
                            ' tokens, for example PantiesPanel.png when only a panel is present
                            ' and the length is not 1 or 2.
                            sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cPantiesStyle & cLDarts & cULength & cCrotchPanel & ".png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                        Else
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cFStyle & cPrincess & cULength & cCrotchPanel & ".png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        End If
                End Select
            ' With lengths 1 and 2, every Tankini branch pairs a bodice picture with a tankini
            ' picture and then shows the panty picture alone. Other lengths pair a combined
            ' tankini-bodice picture with the panty picture.
            Case "Tankini"
                Select Case udtStyleText.PantyStyle
                    Case "String Bikini"
                        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                            ' The tankini token is left out of the bodice name here, because a
                            ' separate tankini picture is shown beside it.
                            sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cFStyle & cPrincess & cULength & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cULength & ".png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                            ' String Bikini panties always use one fixed lining picture.
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\PantiesString.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Else
                            sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cFStyle & cPrincess & cULength & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\PantiesString.png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                        End If
                    ' Shorty panties use the WaistLittleBoy picture whatever the leg style or
                    ' crotch panel.
                    Case "Shorty"
                        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                            sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cFStyle & cPrincess & cULength & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cULength & ".png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\WaistLittleBoy.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Else
                            sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cFStyle & cPrincess & cULength & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\WaistLittleBoy.png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                        End If
                    Case Else
                        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                            sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cFStyle & cPrincess & cULength & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cULength & ".png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                            ' The panty name joins tokens around a fixed "Waist". With leg style
                            ' not 4, no lower darts and no panel it is PantiesWaist.png.
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cPantiesStyle & cLDarts & "Waist" & cCrotchPanel & ".png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Else
                            sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cTStyle & cFStyle & cPrincess & cULength & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cPantiesStyle & cLDarts & "Waist" & cCrotchPanel & ".png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                        End If

                End Select
            ' Other upper styles, Bikini included, always show two pictures. For Bikini the length
            ' token is "Empire", so front "Bandeau" without front darts gives BandeauEmpire.png.
            Case Else
                Select Case udtStyleText.PantyStyle
                    Case "String Bikini"
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cFStyle & cPrincess & cULength & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\PantiesString.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                    ' A Shorty pairs the bodice picture with the fixed WaistLittleBoy picture.
                    Case "Shorty"
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cFStyle & cPrincess & cULength & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\WaistLittleBoy.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                    ' Any other panty style pairs the bodice picture with the token-built panty
                    ' waist picture, as in the tankini branch.
                    Case Else
                        sImageName1 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cFStyle & cPrincess & cULength & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SWIMWEAR\LININGS\" & cPantiesStyle & cLDarts & "Waist" & cCrotchPanel & ".png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                End Select
        End Select

    End Sub

End Module
