''' <summary>
''' Writes the HTML for the seam-sewing steps of historic garment guide sheets, one Friend Sub per
''' step, each appending to the caller's sBodyText passed ByRef. Every step runs in the same order:
''' raise the shared giStepCounter, insert an image divider, insert the step title, open a
''' numbered-list row spanning sColSpan columns, append items chosen from the current style settings
''' in udtStyleText and udtStyle, close the row, then build an image path under
''' udtImagePath.GuideSheets and place it. Items must be appended between the open and close row
''' calls so they land in the same numbered list. The module fields for title, image name and style
''' text are shared by all the Subs, and each Sub sets the title and image name before reading them.
''' </summary>
Module modGSHistoricSeams
    ''' <summary>
    ''' Step heading; each Sub overwrites it just before passing it to InsertStepTitleHTML.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Full path of the guide-sheet picture for the current step; each Sub assigns it after the
    ''' list row is closed and before it is placed.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Style text used as a file-name stem; the shoulder and side-underarm Subs pass it to
    ''' GetGSHistoricStyles, and the waistline Sub sets it by stripping spaces, and the value stays
    ''' in the field after the call.
    ''' </summary>
    Private sStyle As String
    ''' <summary>
    ''' Column span handed to every CreateNumberedListRowHTML call in this module, so all seam steps
    ''' share one table width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Builds the shoulder seam step: a cut-on-stand collar gets a pivot-and-clip sequence instead
    ''' of the plain pin-and-stitch pair, partlet-type styles add interfacing and lining items, and
    ''' the picture is chosen from style, collar and hemline.
    ''' </summary>
    Friend Sub HistoricSewShoulderSeams(ByRef sBodyText As String)
        'sew the shoulder seams

        'get the collection type for the current style
        GetGSHistoricStyles(sStyle)

        ' The counter goes up once per step; sStyle, just passed to GetGSHistoricStyles, is read
        ' again only for the Classic Chemise and default image paths below.
        giStepCounter += 1
        sStepTitle = "Sew Shoulder Seams"
        InsertImageDivider()

        'insert the step title into the HTML string
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'create the HTML table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only an exact match of the collar text selects the cut-on-stand wording; any other
        ' collar value, including an empty one, gets the plain shoulder seam wording.
        If udtStyleText.CollarStyle = "Cut On Stand" Then
            AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK along the shoulder and collar seam and stitch from the armhole to the top of the collar pivoting at the neck point.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowances to the stitching at the neck point.", sBodyText)
        Else
            AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at shoulder seams matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Stitch from armhole edge to neck edge along the seamline.", sBodyText)
        End If
        ' Both collar branches add exactly two items, so this finishing item is always item 3 of
        ' the list.
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)

        ' Only these three style names add the interfacing and lining items; the lining here is
        ' handled by repeating the whole list rather than by the udtStyle.Lining check used in the
        ' other Subs.
        Select Case udtStyleText.UStyle
            Case "Partlet", "Sleeveless Partlet", "Chemisette"
                AppendNumberedListItemHTML("Apply interfacing along the center front, if desired.", sBodyText)
                AppendNumberedListItemHTML("Repeat the above steps to complete the lining.", sBodyText)
        End Select

        ' The row is closed before the picture is chosen, so the image follows the finished list.
        EndNumberedListRowHTML(sBodyText)

        ' Partlet and Sleeveless Partlet use fixed file names picked by collar style, Classic
        ' Chemise adds a hemline suffix to sStyle, and every other style uses sStyle alone as the
        ' file-name stem.
        Select Case udtStyleText.UStyle
            Case "Partlet"
                If udtStyleText.CollarStyle = "Cut On Stand" Then
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\PartletCutOnStand.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\Partlet.png"
                End If
            Case "Sleeveless Partlet"
                If udtStyleText.CollarStyle = "Cut On Stand" Then
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\PartletSleevelessCutOnStand.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\PartletSleeveless.png"
                End If
            ' A HemlineSweep value of 2 selects the Flared picture; every other value falls to
            ' Straight, so the file becomes the sStyle stem followed by Flared.png or
            ' Straight.png.
            Case "Classic Chemise"
                'flared or straight hemline
                If udtStyle.HemlineSweep = 2 Then
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\" & sStyle & "Flared.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\" & sStyle & "Straight.png"
                End If
            Case Else
                ' Whatever sStyle holds after GetGSHistoricStyles becomes the file name here, so a
                ' style named "X" resolves to GuideSheets plus HISTORIC\SEAMS\SHOULDER\X.png.
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SHOULDER\" & sStyle & ".png"
        End Select

        ' The caption is passed empty, so only the picture is placed.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Sews shoulder and side seams as one step; the items branch first on the style name and, for
    ''' unlisted styles, on the numeric SleeveStyle, then an optional lining item is added. This Sub
    ''' does not call GetGSHistoricStyles or read sStyle, and its pictures come from
    ''' HistoricShoulderSideseamPics.
    ''' </summary>
    Friend Sub HistoricSewShoulderSideSeams(ByRef sBodyText As String)
        'sew the shoulder and side seams
        giStepCounter += 1
        sStepTitle = "Sew Shoulder and Side Seams"
        InsertImageDivider()

        'insert the step title into the HTML string
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'create the HTML table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            ' Sideless and side-lace gowns stop the side seam at the markings and finish the
            ' armholes and hem inside this same step.
            Case "Cyclas", "14th Side Lace Gown", "14th Sideless Gown 1", "14th Sideless Gown 2"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the shoulder seams from armhole edge to neck edge along the shoulder seamline.", sBodyText)
                AppendNumberedListItemHTML("Stitch the sideseams from the hemline to the markings.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to shoulder and sideseams and press seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the armholes.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the garment hem.", sBodyText)

            ' The Pellison shoulder runs from the sleeve hem, and the side seam runs only from the
            ' markings to the sleeve hem, so the finishing item turns the unstitched part below
            ' the markings into slit openings.
            Case "Pellison 1", "Pellison 2"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at the shoulder and side/sleeve underarm seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the shoulder seams from sleeve hem edge to neck edge along the shoulder seamline.", sBodyText)
                AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the sideseam markings to the sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to shoulder and side seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the garment hem and the sideseams below the markings to create the slit openings and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the sleeve hem.", sBodyText)

            Case "11th Gown"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at the shoulder and side/sleeve underarm seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the shoulder seams from sleeve hem edge to neck edge along the shoulder seamline.", sBodyText)
                ' The optional arm-opening facing appears only when the sleeve text is "Sleeve 4"
                ' and SleeveSeam is not 9; these items come before any side seam item because the
                ' shoulder must still lie open for the facing.
                If udtStyleText.SleeveStyle = "Sleeve 4" And udtStyle.SleeveSeam <> 9 Then
                    AppendNumberedListItemHTML("To create the optional arm opening, open out the shoulder seams before sewing the sideseams.", sBodyText)
                    ' Each dimension is built from two measurement strings passed to
                    ' SetUnitTextPositions, and the result is concatenated into the sentence.
                    AppendNumberedListItemHTML("To create a facing, cut two rectangles of fabric " & SetUnitTextPositions("6", "15") & " x " & SetUnitTextPositions("3", "8") & ".", sBodyText)
                    AppendNumberedListItemHTML("Clean finish or serge the raw edges on all four sides of the facings.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the rectangle facing over the markings on the shoulder seam.", sBodyText)
                    AppendNumberedListItemHTML("Stitch around the marked rectangle.", sBodyText)
                    AppendNumberedListItemHTML("Slash along the center line and diagonally into each corner.", sBodyText)
                    AppendNumberedListItemHTML("Turn the facing to the inside, press and top stitch to secure.", sBodyText)
                End If
                ' HemlineSweep 3 marks a gore insertion, so the seam is stitched only from the
                ' markings and the allowance below is kept. Any other value stitches the full
                ' length and ends at the armhole when SleeveSeam is 9; with HemlineSweep 3 and
                ' SleeveSeam 9 the gore wording still wins, because that branch never checks
                ' SleeveSeam.
                Select Case udtStyle.HemlineSweep
                    Case 3
                        AppendNumberedListItemHTML("Stitch along the seamline from the markings to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Backstitch at the marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                        AppendNumberedListItemHTML("DO NOT trim the seam allowance below the marking where the gore will be inserted.", sBodyText)
                    Case Else
                        If udtStyle.SleeveSeam = 9 Then
                            AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the garment hem to the armhole.", sBodyText)
                        Else
                            AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the garment hem to the sleeve hem.", sBodyText)
                        End If
                        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                End Select
            ' This case has the same facing rule as 11th Gown but no gore branch, so the side seam
            ' is always stitched full length, ending at the armhole only when SleeveSeam is 9.
            Case "12th Early Gown"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at the shoulder and side/sleeve underarm seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the shoulder seams from sleeve hem edge to neck edge along the shoulder seamline.", sBodyText)
                If udtStyleText.SleeveStyle = "Sleeve 4" And udtStyle.SleeveSeam <> 9 Then
                    AppendNumberedListItemHTML("To create the optional arm opening, open out the shoulder seams before sewing the sideseams.", sBodyText)
                    AppendNumberedListItemHTML("To create a facing, cut two rectangles of fabric " & SetUnitTextPositions("6", "15") & " x " & SetUnitTextPositions("3", "8") & ".", sBodyText)
                    AppendNumberedListItemHTML("Clean finish or serge the raw edges on all four sides of the facings.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the rectangle facing over the markings on the shoulder seam.", sBodyText)
                    AppendNumberedListItemHTML("Stitch around the marked rectangle.", sBodyText)
                    AppendNumberedListItemHTML("Slash along the center line and diagonally into each corner.", sBodyText)
                    AppendNumberedListItemHTML("Turn the facing to the inside, press and top stitch to secure.", sBodyText)
                End If

                If udtStyle.SleeveSeam = 9 Then
                    AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the garment hem to the armhole.", sBodyText)
                Else
                    AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the garment hem to the sleeve hem.", sBodyText)
                End If
                AppendNumberedListItemHTML("Apply desired seam finish to shoulder and sideseams and press the seams.", sBodyText)
            ' These three styles ignore SleeveSeam for the side seam end point, always stitching
            ' to the sleeve hem, and finish both sleeve and garment hems in this step.
            Case "12th Late Gown", "13th Gown", "Surcote 1"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at the shoulder and side/sleeve underarm seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the shoulder seams from sleeve hem edge to neck edge along the shoulder seamline.", sBodyText)
                If udtStyleText.SleeveStyle = "Sleeve 4" And udtStyle.SleeveSeam <> 9 Then
                    AppendNumberedListItemHTML("To create the optional arm opening, open out the shoulder seams before sewing the sideseams.", sBodyText)
                    AppendNumberedListItemHTML("To create a facing, cut two rectangles of fabric " & SetUnitTextPositions("6", "15") & " x " & SetUnitTextPositions("3", "8") & ".", sBodyText)
                    AppendNumberedListItemHTML("Clean finish or serge the raw edges on all four sides of the facings.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the rectangle facing over the markings on the shoulder seam.", sBodyText)
                    AppendNumberedListItemHTML("Stitch around the marked rectangle.", sBodyText)
                    AppendNumberedListItemHTML("Slash along the center line and diagonally into each corner.", sBodyText)
                    AppendNumberedListItemHTML("Turn the facing to the inside, press and top stitch to secure.", sBodyText)
                End If

                AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the garment hem to the sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to shoulder and sideseams and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the sleeve hem.", sBodyText)
                AppendNumberedListItemHTML("Clean finish the garment hem.", sBodyText)
            ' Surcote 3 eases the back shoulder before pinning, and its side seam stops at the
            ' armhole rather than a sleeve hem.
            Case "Surcote 3"
                AppendNumberedListItemHTML("Baste two rows of ease stitches along the back shoulder seams.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at shoulder and sideseams matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch the shoulder seams from armhole edge to neck edge along the seamline.", sBodyText)
                AppendNumberedListItemHTML("Stitch the sideseams along the seamline from the garment hem to the armhole.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
            ' Same gore rule as the other cases, but the wording names the filled circle marking;
            ' these styles have no facing option.
            Case "Byzantine Stola", "11th Tunic"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at the shoulder and side/sleeve underarm seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch the shoulder seams from sleeve hem edge to neck edge along the shoulder seamline.", sBodyText)
                Select Case udtStyle.HemlineSweep
                    Case 3
                        AppendNumberedListItemHTML("Stitch along the seamline from the filled circle marking to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Backstitch at the filled circle marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                        AppendNumberedListItemHTML("DO NOT trim the seam allowance below the filled circle marking where the gore will be inserted.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the garment hem to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                End Select
            ' Styles not named above fall to the numeric SleeveStyle: 13 runs the shoulder and
            ' underarm seams to the sleeve hem, and any other value stops at the armhole. Both
            ' paths apply the HemlineSweep 3 gore rule and end with the gusset or clip item.
            Case Else
                Select Case udtStyle.SleeveStyle
                    Case 13
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at the shoulder and side/sleeve underarm seams.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the shoulder seams from sleeve hem edge to neck edge along the seamline.", sBodyText)
                        Select Case udtStyle.HemlineSweep
                            Case 3
                                AppendNumberedListItemHTML("Stitch along the seamline from the markings to the sleeve hem.", sBodyText)
                                AppendNumberedListItemHTML("Backstitch at the marking.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                                AppendNumberedListItemHTML("DO NOT trim the seam allowance below the marking where the gore will be inserted.", sBodyText)
                            Case Else
                                AppendNumberedListItemHTML("Stitch the sideseams along the side/underarm seamline from the garment hem to the sleeve hem.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                        End Select
                        AppendNumberedListItemHTML("If you are not inserting a gusset, reinforce the armhole at the underarm and clip diagonally just to the stitching line.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at shoulder and sideseams matching the marking symbols.", sBodyText)
                        AppendNumberedListItemHTML("Stitch the shoulder seams from armhole edge to neck edge along the seamline.", sBodyText)
                        Select Case udtStyle.HemlineSweep
                            Case 3
                                AppendNumberedListItemHTML("Stitch along the seamline from the markings to the armhole.", sBodyText)
                                AppendNumberedListItemHTML("Backstitch at the marking.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                                AppendNumberedListItemHTML("DO NOT trim the seam allowance below the marking where the gore will be inserted.", sBodyText)
                            Case Else
                                AppendNumberedListItemHTML("Stitch the sideseams along the seamline from the garment hem to the armhole.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                        End Select
                        AppendNumberedListItemHTML("If you are not inserting a gusset, reinforce the armhole at the underarm and clip diagonally just to the stitching line.", sBodyText)
                End Select
        End Select

        ' Only a Lining value of 2 adds the repeat item, and it is appended before the row closes,
        ' so it is numbered as the last item after whichever branch ran.
        If udtStyle.Lining = 2 Then AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
        ' The row is closed before the picture helper runs, so the images follow the list.
        EndNumberedListRowHTML(sBodyText)

        'add the images for the historic styles
        HistoricShoulderSideseamPics()

    End Sub
    ''' <summary>
    ''' Sews side seams only. Sleeve style 13 joins the underarm seam to the side seam; other
    ''' sleeves stop at the armhole. Cuff instructions can follow after the picture.
    ''' </summary>
    Friend Sub HistoricSewSideSeams(ByRef sBodyText As String)
        ' This local sStyle hides the module field, so the shared sStyle is left unchanged by this
        ' Sub; spaces are removed so the name can serve as a file-name stem.
        Dim sStyle As String = Replace(udtStyleText.UStyle, " ", String.Empty)
        ' Unlike the style and sleeve texts, the hemline text is used unchanged, so any spaces it
        ' holds remain in the file name.
        Dim sSkirt As String = udtStyleText.HemlineSweep
        Dim sSleeve As String = Replace(udtStyleText.SleeveStyle, " ", String.Empty)

        giStepCounter += 1
        sStepTitle = "Sew Side Seams"
        InsertImageDivider()

        'insert the step title into the HTML string
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'create the HTML table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The numeric SleeveStyle 13 means the side and sleeve underarm seams are one seam ending
        ' at the sleeve hem; any other value pins side seams only and stitches to the armhole.
        Select Case udtStyle.SleeveStyle
            Case 13
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at side/sleeve underarm seams.", sBodyText)
                ' HemlineSweep 3 leaves the area below the filled circle marking open and
                ' untrimmed for a gore; any other value stitches from the garment hem up.
                Select Case udtStyle.HemlineSweep
                    Case 3
                        AppendNumberedListItemHTML("Stitch along the seamline from the filled circle marking to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Backstitch at the filled circle marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to sideseams and press.", sBodyText)
                        AppendNumberedListItemHTML("DO NOT trim the seam allowance below the filled circle marking where the gore will be inserted.", sBodyText)
                    Case Else

                        AppendNumberedListItemHTML("Stitch along the seamline from the garment hem to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                End Select

                ' Within sleeve style 13, only these style names add the gusset or clip item;
                ' other names end after the seam finish.
                Select Case udtStyleText.UStyle

                    Case "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown", "RomanesqueTunic", "11th Gown", "Dolman Chemise"
                        AppendNumberedListItemHTML("If you are not inserting a gusset, reinforce the armhole at the underarm and clip diagonally just to the stitching line.", sBodyText)
                End Select
            Case Else
                ' For non-13 sleeves the gusset item is never added, whatever the style name.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols.", sBodyText)

                Select Case udtStyle.HemlineSweep
                    Case 3
                        AppendNumberedListItemHTML("Stitch along the seamline from the filled circle marking to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("Backstitch at the filled circle marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to sideseams and press.", sBodyText)
                        AppendNumberedListItemHTML("DO NOT trim the seam allowance below the filled circle marking where the gore will be inserted.", sBodyText)
                    Case Else

                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)

                End Select
        End Select

        ' Only a Lining value of 2 adds the repeat item, inside the same numbered list.
        If udtStyle.Lining = 2 Then AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' These three styles use one picture regardless of sleeve and hemline. All others join
        ' style, sleeve and hemline texts; for example "Roman Dalmatic" with sleeve text "Sleeve
        ' 4" gives HISTORIC\SEAMS\SIDE\RomanDalmaticSleeve4, then the hemline text, then .png.
        Select Case udtStyleText.UStyle
            Case "15th Gown", "17th Early Gown 2", "19th Late Gown"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & ".png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & sSleeve & sSkirt & ".png"
        End Select

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' Cuffs are added after the side seam picture. Sleeve style 13 needs only SleeveCuff above
        ' 0; any other sleeve also needs gbShirtSleeve, so a plain set-in sleeve with a cuff value
        ' gets no cuff step here.
        Select Case udtStyle.SleeveStyle
            Case 13
                ' SewSleeveCuffs receives the same sBodyText, so its output follows this step in
                ' the document.
                If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
            Case Else
                If gbShirtSleeve Then
                    If udtStyle.SleeveCuff > 0 Then SewSleeveCuffs(sBodyText)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Sews side and underarm seams as one step with a fixed opening item, a gore or full-length
    ''' branch on HemlineSweep, and a picture named from sStyle and the hemline text.
    ''' </summary>
    Friend Sub HistoricSewSideUndearmSeams(ByRef sBodyText As String)
        'sew the side seams - including underarm seams for sleeves
        GetGSHistoricStyles(sStyle)

        giStepCounter += 1
        sStepTitle = "Sew Side Seams"
        InsertImageDivider()

        'insert the step title into the HTML string
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'create the HTML table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Every style gets this same opening item; only the stitching items below change with the
        ' hemline.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK together at sideseams and underarm seams matching marking symbols.", sBodyText)

        ' With HemlineSweep 3 the seam runs from the sleeve hem down to the marking and is
        ' backstitched there, keeping the allowance below for the gore; any other value stitches
        ' from hem to armhole.
        Select Case udtStyle.HemlineSweep
            Case 3
                AppendNumberedListItemHTML("Stitch along the seamline from the sleeve hem to the symbol marking and back stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish to sideseams and press.", sBodyText)
                AppendNumberedListItemHTML("DO NOT trim the seam allowance below the filled circle marking where the gore will be inserted.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Stitch along the seamline from the hem to the armhole.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press.", sBodyText)
        End Select

        EndNumberedListRowHTML(sBodyText)
        ' The file name is sStyle, as left by GetGSHistoricStyles, joined directly to the hemline
        ' text with no spaces removed, then .png.
        sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\SIDE\" & sStyle & udtStyleText.HemlineSweep & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Joins bodice to skirt: a style-specific lead-in, three common stitching items, an optional
    ''' lining item, and a picture from one of two collection folders.
    ''' </summary>
    Friend Sub HistoricSewWaistline(ByRef sBodyText As String)
        ' Assigns the shared module field, not a local, so the spaceless style name stays in
        ' sStyle after this Sub returns.
        sStyle = Replace(udtStyleText.UStyle, " ", String.Empty)

        giStepCounter += 1
        sStepTitle = "Sew Bodice Waistline"
        InsertImageDivider()

        'insert the step title into the HTML string
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'create the HTML table
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Each case adds only its opening pin item plus any style-specific notes; every style then
        ' gets the same three stitching, finishing and pressing items below.
        Select Case udtStyleText.UStyle
            Case "15th Gown"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice to the skirt matching center front and center back, seams, and marking symbols.", sBodyText)
                AppendNumberedListItemHTML("The bottom collar seam at center front should be pinned into the waistline seam as well.", sBodyText)
            Case "16th Empire Gown"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice to the skirt matching center front and center back, seams, and marking symbols.", sBodyText)
            Case "19th Early Gown", "19th Mid Gown 2", "19th Mid Gown 1"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice to the skirt matching center front and center back, seams, and marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Pull up basting stitches to gather the fabric.  Distribute the fullness evenly and pin.", sBodyText)
            ' These gathered-skirt styles also explain the choice of catching the lining in the
            ' waist seam now or stitching it down afterwards, before the gather item.
            Case "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Early Gown 2", "17th Mid Gown"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice to the skirt matching center front and center back, seams, and marking symbols.", sBodyText)
                AppendNumberedListItemHTML("At this point, you can choose to attach the skirt to both the bodice and lining by matching the lining raw edges to the bodice at the waistline OR stitch the lining raw raw edges along the waistline seam after attaching the skirt.", sBodyText)
                AppendNumberedListItemHTML("Pull up basting stitches on the skirt to gather the fabric.  Distribute the fullness evenly and pin.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice to the skirt matching center front and center back, seams, and marking symbols.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Stitch along the seamline.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the waistline flat.", sBodyText)

        ' With Lining value 2 the lining is turned under and stitched along the finished waist
        ' seam as the final item of the list.
        If udtStyle.Lining = 2 Then AppendNumberedListItemHTML("Turn under the lining raw edge and stitch the lining waistline seam along the garment waistline seam, if applicable.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' 15th Gown uses a fixed file in COLLECTION1; every other style uses COLLECTION2 with the
        ' spaceless name plus Waistline, so "16th Mid Gown" becomes
        ' HISTORIC\COLLECTION2\16thMidGownWaistline.png.
        Select Case udtStyleText.UStyle
            Case "15th Gown"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION1\15thGownWaistline.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "HISTORIC\COLLECTION2\" & sStyle & "Waistline.png"
        End Select
        ' The picture is placed after the list row is closed, with an empty caption.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
End Module
