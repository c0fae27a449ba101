''' <summary>
''' Builds the neckline, collar, facing and lining sections of an HTML guide sheet, choosing
''' instruction text and illustration paths from the current style records (udtStyle, udtStyleText,
''' udtSetting, udtGlobal) and a few global flags. NecklineGuideSheet is the router: it picks at
''' most one neckline writer, first by style name, then by gbComboFacing, then by the front and back
''' neckline codes. The other procedures are called directly by other code. Each writer follows the
''' same order: advance giStepCounter, insert a divider and a step title, append numbered lists
''' (usually under step labels) to the ByRef sBodyText, then place illustrations, either directly or
''' through a picture helper. Module-level strings carry the step title, closure abbreviations,
''' style name and image paths between these calls, and each procedure overwrites the ones it uses.
''' </summary>
Module modGSNecklines
    'Necklines and Collars
    Private sImageName As String
    ''' <summary>
    ''' sImageName1 to sImageName3 hold the paths for two- and three-image rows, and sImageName,
    ''' declared just above, holds single-image paths. All four are scratch slots. Each procedure
    ''' assigns a path before every image call, so no procedure depends on a path left over from an
    ''' earlier call.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    Private sImageName3 As String
    ''' <summary>
    ''' Assigned by every writer just before InsertStepTitleHTML. Most writers use a fixed literal,
    ''' but the shawl writer builds the title from the front neckline's display text.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Front closure abbreviation from GetGSFrontClosureAbbr. It is used both as a folder name and
    ''' as a file-name prefix in image paths. SewClassicJacketLining can overwrite it with SEP, INV
    ''' or ZIP, and that value stays in this field after the procedure returns, until the next
    ''' writer reloads it.
    ''' </summary>
    Private sFClosure As String
    ''' <summary>
    ''' Back closure abbreviation from GetGSBackClosureAbbr. It is refreshed at the top of the cowl
    ''' writer and of CleanFinishBackNeckline, and the back neckline image path is built from it.
    ''' </summary>
    Private sBClosure As String
    ''' <summary>
    ''' Front style name that drives the image choice in CleanFinishNeckline. It comes from
    ''' GetGSFrontStyle, except for the Scarf Wrap style, which is assigned directly so that its
    ''' image case can match.
    ''' </summary>
    Private sFStyle As String
    ''' <summary>
    ''' Passed as the span argument to every numbered and bullet list-row builder in this module, so
    ''' all instruction rows share one layout width. Because it is ReadOnly it cannot change at run
    ''' time; a different width would need a different value here.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Routes to one neckline writer, or to none. The checks run in a fixed priority: style name,
    ''' then gbComboFacing, then FNeckline, then BNeckline. Because the name test comes first, a
    ''' Ballet style gets the knit writer even when gbComboFacing is True, and Peasant gets the
    ''' elastic writer whatever its neckline codes are. Each chosen writer appends to the same
    ''' sBodyText passed in by reference.
    ''' </summary>
    Friend Sub NecklineGuideSheet(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheet
        ' Description :    Selects the appropriate procedures to place the neckline instructions for the garment selection
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    22-Feb-2012
        '*******************************************************************************************************************************************
        Select Case udtStyleText.UStyle
            Case "Ballet"                                                           ' Knit Ballet
                NecklineGuideSheetGeneralKNIT(sBodyText)
            ' These named strap, halter and sari blouse styles always get the combination facing
            ' writer. Neither gbComboFacing nor any neckline code is read for them.
            Case "Halter", "Off Shoulder", "Strapped", "Sundress" _
                , "Sari Blouse Sundress", "Sari Blouse Halter" _
                , "Sari Blouse Off Shoulder"
                NecklineGuideSheetCombinationFacings(sBodyText)
            ' Both peasant variants get the bias-tape elastic casing steps. No neckline or closure
            ' code is consulted.
            Case "Peasant", "Empire Peasant"
                NecklineGuideSheetElastic(sBodyText)
            Case Else
                ' For every other style name, the global gbComboFacing flag takes precedence over
                ' the neckline codes. When the flag is True, FNeckline and BNeckline are never
                ' examined.
                If gbComboFacing = True Then
                    NecklineGuideSheetCombinationFacings(sBodyText)
                Else
                    ' The front code is tested before the back code, so a front code with its own
                    ' case wins over any back code. Example: FNeckline 12 with BNeckline 100 falls
                    ' through to the back test and produces the cowl writer, while FNeckline 10
                    ' with BNeckline 100 never reaches that test.
                    Select Case udtStyle.FNeckline
                        Case 100                                                    ' Cowl
                            NecklineGuideSheetCowls(sBodyText)
                        Case 11, 13, 15                                             ' Lapel (Draped)
                            NecklineGuideSheetShawl(sBodyText)
                        ' Front code 10 splits on CollarStyle: 19 sends it to the general facing
                        ' writer, and any other collar value sends it to the notched-collar lapel
                        ' writer. Example: FNeckline 10 with CollarStyle 3 produces the lapel
                        ' steps.
                        Case 10
                            If udtStyle.CollarStyle = 19 Then                       ' Neck Band
                                NecklineGuideSheetGeneral(sBodyText)
                            Else
                                NecklineGuideSheetLapels(sBodyText)
                            End If
                        ' Front code 18 uses the tunic writer, whose facing is sewn to the wrong
                        ' side and turned to the outside.
                        Case 18
                            SewTunicNeckline(sBodyText)
                        Case Else
                            ' Reached only when the front code is none of 10, 11, 13, 15, 18 or
                            ' 100.
                            Select Case udtStyle.BNeckline
                                Case 100                                            ' Cowl
                                    NecklineGuideSheetCowls(sBodyText)
                                Case Else
                                    ' When udtGlobal.ProgramFlag is 4 this branch writes nothing.
                                    ' No neckline step is added and giStepCounter is not advanced
                                    ' for such garments.
                                    If udtGlobal.ProgramFlag <> 4 Then NecklineGuideSheetGeneral(sBodyText)
                            End Select
                    End Select
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Writes facing steps for ordinary necklines in blocks: notes, preparation, making the
    ''' facings, attaching them and finishing them, then the pictures. Several lines depend on hem,
    ''' closure, collar and lining codes, so the length of the list varies by garment while the
    ''' block order stays fixed.
    ''' </summary>
    Friend Sub NecklineGuideSheetGeneral(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheetGeneral
        ' Description :    Places general instructions for basic necklines
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    23-May-2021
        '
        ' Comments    :    Standard and collarless necklines
        '*******************************************************************************************************************************************
        sFClosure = GetGSFrontClosureAbbr()

        ' Sew Standard Neckline
        sStepTitle = "Sew Neckline and Facing"
        ' The counter is advanced before the divider and the title are inserted, which is the same
        ' order used by the other writers here.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)
        ' The zipper-order warning needs three conditions together: a hemline treatment code that
        ' is positive and not 100, a zipper closure test (UClosure 3 or BClosure 1), and
        ' ZipperType 3. Example: HemlineTreatment 2, UClosure 3 and ZipperType 3 add the note with
        ' the treatment's display name, while HemlineTreatment 100 skips it whatever the zipper
        ' settings.
        If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 100 Then
            If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
                If udtSetting.ZipperType = 3 Then
                    InsertGSNoteHTML("IMPORTANT - Follow the instructions below for attaching the " _
                                     & udtStyleText.HemlineTreatment _
                                     & " hemline treatment and inserting the separating zipper PRIOR to attaching the neckline facings.", sBodyText)
                End If
            End If
        End If

        ' Front codes 16 and 100 replace plain front staystitching with two rows of basting, which
        ' the attach block below tells the reader to pull up. All other codes staystitch both
        ' garment pieces.
        Select Case udtStyle.FNeckline
            Case 16, 100
                InsertStepLabelHTML("Prepare Necklines", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch two rows of basting along the front neckline between the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the back neckline.", sBodyText)
                ' Here the facing staystitch line is conditional, and is added only when
                ' CollarStyle is 0 or NeckFinish is 1. In the Case Else branch below the same line
                ' is always added.
                If udtStyle.CollarStyle = 0 Or udtStyle.NeckFinish = 1 Then AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
                ' Lists in this module are opened and closed in pairs, with items appended only in
                ' between. Any new branch that adds items has to keep its lines inside such a
                ' pair.
                EndNumberedListRowHTML(sBodyText)
            ' All other front codes get the staystitch label. After the inner select, the facing
            ' staystitch line is added unconditionally in this branch.
            Case Else
                InsertStepLabelHTML("Staystitch Necklines", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                Select Case udtStyle.FNeckline
                    Case 100
                        AppendNumberedListItemHTML("Fold the neckline pleats along the center line of each pleat matching the two outside lines.", sBodyText)
                        AppendNumberedListItemHTML("Stitch each pleat, if desired, along the outside line.", sBodyText)
                        AppendNumberedListItemHTML("Press each pleat.  Pleats can be pressed toward the center front or shoulder seam, as desired.", sBodyText)
                        AppendNumberedListItemHTML("Baste the pleats in place along the neckline seam.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
                End Select
                AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select
        ' The facing construction block is the same for every code except the raw-edge line below.
        InsertStepLabelHTML("Make Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances, if desired and press.", sBodyText)
        ' A Lining value of 2 drops the raw-edge finish for the facing's outer edge, and every
        ' other value keeps it. The lapel, shawl, diamond and knotted writers use the same test.
        If udtStyle.Lining <> 2 Then AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The attach text has to match the preparation branch above. Codes 16 and 100 basted the
        ' neckline, so here the basting is pulled to gather the neckline to the facing. Other
        ' codes are pinned and stitched directly.
        Select Case udtStyle.FNeckline
            Case 16, 100
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams, center front, center, back and matching symbols.", sBodyText)
                AppendNumberedListItemHTML("Pull the basting stitches to gather the garment neckline to fit the facing neckline and pin and stitch in place.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        End Select
        ' Only front closures 1 and 2 add a line about the lower facing edge. Inside that, the
        ' style name wins over hem data: Peplum, Tail Coat and Jeans add nothing, and Tie Front
        ' and Weskit always get the shaped-hem line. Other styles get the shaped line for HemShape
        ' 3, 4 or 100, the straight line for HemlineTreatment 0 or 100, and otherwise nothing.
        ' Example: UClosure 1, HemShape 2 and HemlineTreatment 5 add no line.
        Select Case udtStyle.UClosure
            Case 1, 2
                Select Case udtStyleText.UStyle
                    Case "Peplum", "Tail Coat", "Jeans"
                    Case "Tie Front", "Weskit"
                        AppendNumberedListItemHTML("Stitch along the shaped hemline to the sideseam.", sBodyText)
                    Case Else
                        Select Case udtStyle.HemShape
                            Case 3, 4, 100
                                AppendNumberedListItemHTML("Stitch along the shaped hemline to the sideseam.", sBodyText)
                            Case Else
                                Select Case udtStyle.HemlineTreatment
                                    Case 0, 100
                                        AppendNumberedListItemHTML("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance just to facing seam line, as shown.", sBodyText)
                                End Select
                        End Select
                End Select
        End Select
        ' Closes the attach list whether or not a hem line was added, so an empty closure branch
        ' still leaves a complete list.
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment and tack in place.", sBodyText)
        ' This zipper-tape line uses the same closure test as the warning note above. The
        ' back-closure lines after it are independent Ifs, so UClosure 3 together with BClosure 4
        ' gives both the tape line and the shoulder-line fastening. BClosure 2 and BClosure 4
        ' exclude each other.
        If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then AppendNumberedListItemHTML("Turn the short ends of the facings to the inside along the zipper tape and stitch to secure.", sBodyText)
        If udtStyle.BClosure = 4 Then AppendNumberedListItemHTML("Attach buttons and buttonholes, snaps, or hook and loop tape along the back shoulder lines.", sBodyText)
        If udtStyle.BClosure = 2 Then AppendNumberedListItemHTML("Attach a hook and eye or button and loop to the back neck facing at the center back.", sBodyText)
        ' A back neckline code of 100 adds the lacing line whatever the closure settings are.
        If udtStyle.BNeckline = 100 Then
            AppendNumberedListItemHTML("Attach eyelets or stitch buttonholes for the lacings.", sBodyText)
        End If
        EndNumberedListRowHTML(sBodyText)
        ' The picture set is chosen by style name alone: the six listed styles use
        ' StyleNecklinePics and all others use NecklinePics. Neckline codes play no part in this
        ' choice.
        Select Case udtStyleText.UStyle
            Case "Criss Cross", "One Shoulder", "Tie Front" _
            , "Tie Top", "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                StyleNecklinePics()
            Case Else
                NecklinePics()
        End Select
    End Sub
    ''' <summary>
    ''' Knit variant of the general writer, reached from the router only for the Ballet style. It
    ''' has no conditional preparation branch, joins the facings at the side seams, always finishes
    ''' the facing edges, has no lining test and places knit-specific pictures.
    ''' </summary>
    Friend Sub NecklineGuideSheetGeneralKNIT(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheetGeneralKNIT
        ' Description :    Places general instructions for basic necklines
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    20-May-2021
        '
        ' Comments    :    Standard and collarless necklines
        '*******************************************************************************************************************************************
        sFClosure = GetGSFrontClosureAbbr()

        ' Sew Standard Neckline
        sStepTitle = "Sew Neckline and Facing"
        ' Advances the shared step counter before the title, in the same order as the general
        ' writer.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        ' The staystitch block here is fixed and covers both the garment and the facing, with no
        ' code-dependent branch.
        InsertStepLabelHTML("Staystitch Necklines", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the side seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances, if desired and press.", sBodyText)
        AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the neckline facing to the garment matching the neckline edges and center front and center back.", sBodyText)
        ' For front closures 1 and 2 the choice uses HemShape only: 3, 4 or 100 give the
        ' shaped-hem line and any other shape gives the straight-bottom line. No style names or
        ' hemline treatments are checked, so these closures always get exactly one of the two
        ' lines.
        Select Case udtStyle.UClosure
            Case 1, 2
                Select Case udtStyle.HemShape
                    Case 3, 4, 100
                        AppendNumberedListItemHTML("Stitch along the shaped hemline to the sideseam.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance just to facing seam line, as shown.", sBodyText)
                End Select
        End Select
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment and tack in place.", sBodyText)
        ' Only the zipper condition from the general writer is repeated. The back-closure and
        ' lacing lines are not produced for the knit facing.
        If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then AppendNumberedListItemHTML("Turn the short ends of the facings to the inside along the zipper tape and stitch to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        KnitFacingNecklinePics()
    End Sub
    ''' <summary>
    ''' Writes cowl steps in which the front facing is cut on and only the back facing is separate
    ''' and interfaced. The instructions sew the back facing to the back neckline before the
    ''' shoulder seams, and then fold the front facing inside along its foldline.
    ''' </summary>
    Friend Sub NecklineGuideSheetCowls(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheetCowls
        ' Description :    Places general instructions for cowls
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    21-May-2021
        '
        ' Comments    :    Cowls
        '*******************************************************************************************************************************************
        sBClosure = GetGSBackClosureAbbr()

        ' Sew Standard Neckline
        sStepTitle = "Sew Neckline and Facing"
        ' One step number covers the whole cowl section, including the optional pleat block.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("The neckline facings consist of a cut on facing and a separate facing.  The cut on facing is not usually interfaced as it will change the hang of draped or cowl neckline.", sBodyText)
        InsertGSNoteHTML("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        ' Only front code 100 adds the shoulder pleat block. The empty Case Else lets a cowl that
        ' was routed here by BNeckline 100 skip the pleats.
        Select Case udtStyle.FNeckline
            Case 100
                InsertStepLabelHTML("Make the Pleats", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Fold the shoulder pleats matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Press each pleat up.", sBodyText)
                AppendNumberedListItemHTML("Baste the pleats in place along the shoulder seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Case Else
        End Select

        ' The back facing is interfaced, staystitched, attached and understitched in this block,
        ' before any shoulder seam instruction appears.
        InsertStepLabelHTML("Make and Stitch the Back Neck Facing", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the BACK neckline facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the BACK bodice and BACK neckline facing stopping at the shoulder seamlines.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the back neckline facing to the back neckline.", sBodyText)
        AppendNumberedListItemHTML("Trim, clip, and finish the seam allowances, as desired, and press.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the back facing and understitch close to the seam line though the back neckline facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Finish the outside raw edges of the front and back neckline facings, as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The shoulder block comes after the back facing block, so the shoulder seams are stitched
        ' with the back facing already in place.
        InsertStepLabelHTML("Stitch Shoulder Seams and Finish Facing", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Reinforce the front shoulder seams and clip to the corners of the stitching.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the garment front to the garment back along the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Trim and clip the seams.", sBodyText)
        AppendNumberedListItemHTML("Press the front facing to the inside along the foldline and tack in place.", sBodyText)
        ' BClosure 1 is the only value that adds a line here. Every other back closure leaves the
        ' list as it is.
        Select Case udtStyle.BClosure
            Case 1
                AppendNumberedListItemHTML("Fold in each end of the back neckline facing at center back, pin and tack to the zipper tape.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)

        CowlNecklinePics()
    End Sub
    ''' <summary>
    ''' Writes a simplified notched-collar sequence: staystitch and make the facings, join the under
    ''' collar to the garment and the upper collar to the facing, then sew the facing to the garment
    ''' so the two collar layers meet. No collar or lapel code is tested, so apart from the Lining
    ''' and facing-hem conditions every call emits the same steps.
    ''' </summary>
    Friend Sub NecklineGuideSheetLapels(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheetLapels
        ' Description :    Places general instructions for lapels
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    16-Dec-2019
        '
        ' Comments    :    Lapels
        '*******************************************************************************************************************************************
        sFClosure = GetGSFrontClosureAbbr()

        ' Sew Standard Neckline
        sStepTitle = "Lapel Neckline with Notched Collar and Facing"
        ' Advances the step counter once for the whole lapel section.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("These instructions present a simplified method for constructing a notched collar.  There are no tailoring techniques presented here.  Please consult alternate sources for tailoring methods.", sBodyText)
        InsertGSNoteHTML("The lapel neckline and notched collar have many settings that will drastically vary the appearance of the lapel and notched collar.  Your notched collar and lapel may look quite different from the drawings illustrated as a result.  The steps to complete the lapel neckline and notched collar are identical regardless of the outside style lines.  Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        InsertStepLabelHTML("Staystitch and Make Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the garment front neckline and lapel. Clip to the corner formed by the stitching.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the garment back neckline.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings and the under collars. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the front neck facing to the back neck facing at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances, if desired and press.", sBodyText)
        ' Same Lining 2 exclusion as in the general writer.
        If udtStyle.Lining <> 2 Then AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        AppendNumberedListItemHTML("Stay stitch just inside the neck seam line of the front and back neckline facings and the garment front and back.", sBodyText)
        AppendNumberedListItemHTML("Clip to the staystitching at the circle marking on the lapel.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Collars", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The under collar goes on the garment and the upper collar on the facing. The Attach
        ' Facing block depends on both being attached first, so these lines must stay ahead of it.
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the UNDER collar to the garment neckline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the UPPER collar to the facing neckline.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances and press the seams open.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Facing", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams, center front and center back, and collar sections.", sBodyText)
        AppendNumberedListItemHTML("Stitch the facing to the garment.", sBodyText)
        ' gbGSStitchFFacingHem is a global flag set outside this module. When it is True, the
        ' facing-hem line is placed between stitching the facing and trimming the seams.
        If gbGSStitchFFacingHem = True Then AppendNumberedListItemHTML("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment.", sBodyText)
        AppendNumberedListItemHTML("Press the collar and lapel along the roll line.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the back neck facing to the back neck of the garment.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The pictures come from LapelNeckPics rather than the general picture helper.
        LapelNeckPics()
    End Sub
    ''' <summary>
    ''' Writes steps for the front codes 11, 13 and 15 that the router sends here. The title uses
    ''' the front neckline's display text, so a display text of Shawl gives the title Shawl Collar
    ''' and Facing.
    ''' </summary>
    Friend Sub NecklineGuideSheetShawl(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheetShawl
        ' Description :    Places general instructions for the shawl collars
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    09-Aug-2010
        '
        ' Comments    :    Shawl, Cowl, and Draped
        '*******************************************************************************************************************************************
        sFClosure = GetGSFrontClosureAbbr()

        ' Sew Standard Neckline
        sStepTitle = udtStyleText.FNeckline & " Collar and Facing"
        ' Advances the counter after the title string is built and before the divider, matching
        ' the other writers.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("The back neck facing is optional.  To eliminate the back neck facing, stitch the front facing along the back neckline turning under the raw edges.", sBodyText)

        InsertStepLabelHTML("Stitch Center Back and Shoulder Seams", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the front shoulder seams. Clip to the corner formed by the stitching.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the back neckline.", sBodyText)
        ' Only front code 11 gets dart steps, once for the garment here and once for the facing
        ' below. Codes 13 and 15 produce the same steps without darts.
        If udtStyle.FNeckline = 11 Then AppendNumberedListItemHTML("Stitch the darts in the garment front near the neck edge. Press the darts toward the center.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam on the garment front.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the shoulders seams and back neckline clipping curves as needed.", sBodyText)
        AppendNumberedListItemHTML("Appy desired seam finish and press seams toward neckline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make the Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line at the back neck edge and shoulder of the front facing. Clip to the corners formed by stitching.", sBodyText)
        AppendNumberedListItemHTML("Stitch the center back seam on the front neckline facing.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seam open.", sBodyText)
        ' This is the facing counterpart of the garment dart line and uses the same code-11 test,
        ' so the facing darts appear only when the garment darts do.
        If udtStyle.FNeckline = 11 Then AppendNumberedListItemHTML("Stitch the darts in the facing front near the neck edge. Press the darts toward the center.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the facing front neck to the facing back neck at the shoulder seams and along the back neckline clipping curves as needed.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances, if desired, and press the seams toward the neckline.", sBodyText)
        ' Lining 2 again omits the outer-edge finish for the facings.
        If udtStyle.Lining <> 2 Then AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach the Facing", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin and stitch the neckline facing to the garment along the center front seams and neckline.", sBodyText)
        ' Uses the same global facing-hem flag as the lapel writer, at the same point after the
        ' facing is stitched.
        If gbGSStitchFFacingHem = True Then AppendNumberedListItemHTML("Stitch across the bottom of the front facing along the seam line.  Trim the hem allowance as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment.", sBodyText)
        ' The back neck facing is basted rather than understitched, which fits the note above that
        ' it may be left out.
        AppendNumberedListItemHTML("Lift up the back neck facing and baste to the back neck seamline on the garment.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Uses the general NecklinePics helper, not a shawl-specific picture set.
        NecklinePics()
    End Sub
    ''' <summary>
    ''' Writes one combined facing for the neckline and armholes. The router uses it for the named
    ''' strap, halter and sari blouse styles, and whenever gbComboFacing is set. It adds no
    ''' seam-finish note and no staystitch block, and ends with the style-specific pictures.
    ''' </summary>
    Friend Sub NecklineGuideSheetCombinationFacings(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheetCombinationFacings
        ' Description :    Places general instructions for combination facings
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    06-Jan-2012
        '
        ' Comments    :    Halter, One Shoulder, Sundress
        '*******************************************************************************************************************************************
        sStepTitle = "Sew Neckline and Facing"
        ' One step number covers both the make and attach blocks.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertStepLabelHTML("Make Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side front and back facing. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front facing to the back facing along the shoulder seams.", sBodyText)
        ' UClosure 7 stitches only the right side seam of the facing and leaves the left one open.
        ' Every other closure joins both side seams. Example: UClosure 7 gives the RIGHT-only
        ' line, and UClosure 3 gives the both-seams line.
        Select Case udtStyle.UClosure
            Case 7
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front facing to the back facing along the RIGHT side seam only.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front facing to the back facing along the side seams.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Finish the seam allowances, if desired, and press.", sBodyText)
        AppendNumberedListItemHTML("Finish the raw outside edges, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach the Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The attach steps name the necklines and armholes together, since one facing piece covers
        ' both.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the facings to the bodice front and back necklines and armholes, as shown.", sBodyText)
        AppendNumberedListItemHTML("Stitch the facings along the neckline seams and armholes, as shown.", sBodyText)
        AppendNumberedListItemHTML("Clip to the stitching line in each corner of the armholes as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line where possible though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Turn the garment the garment right side out.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        StyleNecklinePics()
    End Sub
    ''' <summary>
    ''' Writes a single unlabeled list for a bias-tape casing with elastic, followed by two fixed
    ''' illustrations. No closure, lining or neckline code is read, so every call produces the same
    ''' output.
    ''' </summary>
    Friend Sub NecklineGuideSheetElastic(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    NecklineGuideSheetElastic
        ' Description :    Places general instructions for elastic neckline
        '
        ' Created     :    31-Jul-2010
        ' Modified    :    09-Aug-2010
        '
        ' Comments    :    Peasant and Empire Peasant
        '*******************************************************************************************************************************************
        sStepTitle = "Elastic Neckline"
        ' Advances the counter like the other writers, even though this step has no labeled
        ' sub-blocks.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the short ends of a piece of single fold bias tape cut to the length of the neckline seam.", sBodyText)
        AppendNumberedListItemHTML("Press the seam open.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the bias tape to the neckline seam.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and clip the curves.", sBodyText)
        AppendNumberedListItemHTML("Press the bias tape to the inside of the garment and stitch close to the folded edge leaving an opening for inserting the elastic.", sBodyText)
        AppendNumberedListItemHTML("Cut a piece of elastic to the desired length.", sBodyText)
        AppendNumberedListItemHTML("Insert the elastic through the opening in the tape.", sBodyText)
        AppendNumberedListItemHTML("Adjust the elastic to fit.", sBodyText)
        AppendNumberedListItemHTML("Overlap the ends of the elastic and stitch to secure.", sBodyText)
        AppendNumberedListItemHTML("Stitch the opening closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The images are placed directly from fixed paths under the NC front folder rather than
        ' through a picture helper.
        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCElasticNeckline1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCElasticNeckline2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes a short finish step and chooses one illustration by front style name. The style comes
    ''' from GetGSFrontStyle unless the style text is Scarf Wrap, which is assigned directly so that
    ''' the Scarf Wrap image case can match.
    ''' </summary>
    Friend Sub CleanFinishNeckline(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    CleanFinishNeckline
        ' Description :    Places general instructions for finishing necklines
        '
        ' Created     :    01-Aug-2010
        ' Modified    :    11-Jan-2021
        '*******************************************************************************************************************************************
        If udtStyleText.UStyle = "Scarf Wrap" Then                              ' Scarf Wrap
            sFStyle = "Scarf Wrap"
        Else
            sFStyle = GetGSFrontStyle()
        End If
        ' Loaded before the image choice because most of the paths below use it twice, once as the
        ' folder and once as the file-name prefix.
        sFClosure = GetGSFrontClosureAbbr()

        ' Clean Finish Neckline
        sStepTitle = "Finish Neckline"
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish, apply bias binding, or decorative serging to finish the front and back neckline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Playsuit and BibTop, and Sundress with giGarmentType 100, use the Straight clean finish
        ' image. Bandeau, OneShoulder and Scarf Wrap use fixed paths that do not involve the
        ' closure. Example: with sFClosure NC, the Straight branch resolves to
        ' NECKLINES\FRONT\NC\NCStraightCleanFinishNeckline.png.
        Select Case sFStyle
            Case "Playsuit", "BibTop"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "StraightCleanFinishNeckline.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "Bandeau"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\KNITS\BandeauNeckline.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "OneShoulder"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCOneShoulderCleanFinish.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "Scarf Wrap"
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\SNG\SNGScarfWrap.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case "Sundress"
                ' Sundress splits on giGarmentType: 100 uses the straight image and any other type
                ' uses the regular clean finish image.
                Select Case giGarmentType
                    Case 100
                        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "StraightCleanFinishNeckline.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "CleanFinishNeckline.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End Select
            Case Else
                ' With ProgramFlag 4 and BNeckline 100, a keyhole binding image and a divider are
                ' placed before the front image. In every other case only the front image appears,
                ' and both ProgramFlag branches build the same front path.
                Select Case udtGlobal.ProgramFlag
                    Case 4
                        If udtStyle.BNeckline = 100 Then
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\NC\PMVKeyholeBinding.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                            InsertImageDivider()
                        End If
                        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "CleanFinishNeckline.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "CleanFinishNeckline.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Back-only counterpart of CleanFinishNeckline: one list item and one image whose path is
    ''' built from the back closure abbreviation. Example: with sBClosure NC the path is
    ''' NECKLINES\BACK\NC\NCBackNeckline.png.
    ''' </summary>
    Friend Sub CleanFinishBackNeckline(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    CleanFinishBackNeckline
        ' Description :    Places general instructions for finishing back necklines
        '
        ' Created     :    01-Aug-2010
        ' Modified    :    01-Aug-2010
        '*******************************************************************************************************************************************
        sBClosure = GetGSBackClosureAbbr()

        ' Clean Finish Neckline
        sStepTitle = "Finish Back Neckline"
        ' Advances the counter for this back-neckline step on its own, separately from any front
        ' finish step.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish or apply bias binding or decorative serging to finish the back neckline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "BackNeckline.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes facing steps for a neckline with a cut-out section and a center seam left open
    ''' between circle markings. The facing is first sewn around the neck and the cut-out, then
    ''' turned, and only after that is the garment center seam closed between the markings without
    ''' catching the facing.
    ''' </summary>
    Friend Sub SewDiamondNeckline(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    SewDiamondNeckline
        ' Description :    Places general instructions for diamond shaped necklines
        '
        ' Created     :    01-Aug-2010
        ' Modified    :    20-Mar-2011
        '*******************************************************************************************************************************************
        sFClosure = GetGSFrontClosureAbbr()

        ' Sew Standard Neckline
        giStepCounter = giStepCounter + 1
        ' Here the counter is advanced before the title string is set. The two lines do not depend
        ' on each other, so their order has no effect.
        sStepTitle = "Sew Neckline and Facing"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        InsertStepLabelHTML("Staystitch Necklines", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the garment front and back.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the front and back facing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances, if desired and press.", sBodyText)
        ' Same Lining 2 exclusion as in the general writer.
        If udtStyle.Lining <> 2 Then AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        AppendNumberedListItemHTML("Stitch the facing to the garment along the neck edge and center seam to the circle marking.", sBodyText)
        ' The center seams are left open at this point because the finishing block closes them
        ' after the facing is turned.
        AppendNumberedListItemHTML("Stitch the cut out sections between the circle markings leaving the center seams open.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment.", sBodyText)
        ' This line has to come after the facing is pressed inside, since the seam is stitched
        ' with the facing held out of the way.
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the center seam of the garment between the circle markings as shown and stitch being careful not to catch the facing.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
        AppendNumberedListItemHTML("Press the facing center seams to the inside and align with the garment center seams.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the facings closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Only BNeckline 100 adds the knot block here, whereas SewKnottedNeckline writes the same
        ' knot text unconditionally.
        Select Case udtStyle.BNeckline
            Case 100
                InsertStepLabelHTML("Attach Knot", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT SIDES together, fold the knot in half lengthwise and stitch the two short ends.", sBodyText)
                AppendNumberedListItemHTML("Trim the seams, turn right side out and press.", sBodyText)
                AppendNumberedListItemHTML("Fold the remaining seam allowances to the inside and press.", sBodyText)
                AppendNumberedListItemHTML("Wrap the knot around the neckline as shown and slip stitch along the back side of the knot to secure in place.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
        End Select
        NecklinePics()
    End Sub
    ''' <summary>
    ''' Emits the same staystitch, facing, attachment and finishing text as SewDiamondNeckline, but
    ''' always adds the knot block and does not refresh the front closure abbreviation first.
    ''' </summary>
    Friend Sub SewKnottedNeckline(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    SewKnottedNeckline
        ' Description :    Places general instructions for knotted necklines
        '
        ' Created     :    01-Aug-2010
        ' Modified    :    09-Aug-2010
        '*******************************************************************************************************************************************
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Neckline and Facing"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        InsertStepLabelHTML("Staystitch Necklines", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the garment front and back.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge, center seam, and cut out section of the front and back facing.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Make Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances, if desired and press.", sBodyText)
        ' Same Lining 2 exclusion as the other facing writers.
        If udtStyle.Lining <> 2 Then AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        AppendNumberedListItemHTML("Stitch the facing to the garment along the neck edge and center seam to the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Stitch the cut out sections between the circle markings leaving the center seams open.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, pin the center seam of the garment between the circle markings as shown and stitch being careful not to catch the facing.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams and press open.", sBodyText)
        AppendNumberedListItemHTML("Press the facing center seams to the inside and align with the garment center seams.", sBodyText)
        AppendNumberedListItemHTML("Slip stitch the facings closed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The knot block is unconditional here, while in the diamond writer it depends on
        ' BNeckline 100.
        InsertStepLabelHTML("Attach Knot", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, fold the knot in half lengthwise and stitch the two short ends.", sBodyText)
        AppendNumberedListItemHTML("Trim the seams, turn right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Fold the remaining seam allowances to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("Wrap the knot around the neckline as shown and slip stitch along the back side of the knot to secure in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        NecklinePics()
    End Sub
    ''' <summary>
    ''' Writes a facing that is stitched to the garment's wrong side and then turned to the outside
    ''' and topstitched. Its outer edges are therefore turned under and pressed before it is
    ''' attached. The router sends front code 18 here.
    ''' </summary>
    Friend Sub SewTunicNeckline(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    SewTunicNeckline
        ' Description :    Places instructions for the tunic neckline and facing
        '
        ' Created     :    20-Nov-2013
        '
        '********************************************************************************************************************************************
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Neckline and Facing"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)

        InsertStepLabelHTML("Make Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT SIDES together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the shoulder seam allowances, if desired and press.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
        AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge and the outside edges of the front and back facing.", sBodyText)
        ' The outer edges are pressed under in the make block because the facing ends up on the
        ' outside, where those edges are topstitched in view.
        AppendNumberedListItemHTML("Clip the curves, corners, and point just to the staystitching on the outside edge, turn seam allowances to the inside and press as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach and Finish Facings", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The right side of the facing meets the wrong side of the garment, the opposite of the
        ' other writers, which is what lets the facing turn to the outside.
        AppendNumberedListItemHTML("Pin FACING RIGHT SIDE to GARMENT WRONG SIDE and stitch the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Clip the curves and the point of the neckline.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the OUTSIDE of the garment and topstitch in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        NecklinePics()
    End Sub
    ''' <summary>
    ''' Writes a three-item casing list and one fixed image. No style values are read.
    ''' </summary>
    Friend Sub SewNecklineCasing(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    SewNecklineCasing
        ' Description :    Places instructions for sewing a neckline casing.
        '
        ' Created     :    27-Jul-2019
        '
        '********************************************************************************************************************************************
        giStepCounter = giStepCounter + 1
        ' Advances the counter and titles the step before the list is added, as the other writers
        ' do.
        sStepTitle = "Sew Neckline Casing"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish the raw edges of the front and back neckline.", sBodyText)
        AppendNumberedListItemHTML("Fold the neckline casing to the inside along the foldline and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch close to the clean finished edge leaving the casing open at the armholes.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCNecklineCasing.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes the classic lining in stages: arrow-bullet notes, a center back pleat block, lining
    ''' construction and then attachment and hemming. sWaistFit and the front closure abbreviation
    ''' choose the construction image, and a positive SleeveStyle switches the armhole finish to
    ''' sleeve lining steps in both the text and the pictures.
    ''' </summary>
    Friend Sub SewClassicJacketLining(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    SewClassicJacketLining
        ' Description :    Places instructions for sewing the jacket lining for a classic jacket.
        '
        ' Created     :    28-Jul-2019
        ' Modified    :    28-Jul-2019
        '********************************************************************************************************************************************
        Dim sWaistFit As String = GetGSWaistFit()
        ' Sew Lining
        sFClosure = GetGSFrontClosureAbbr()
        ' The counter is advanced once for the whole lining section, even though it places several
        ' image groups.
        giStepCounter = giStepCounter + 1
        sStepTitle = "Sew Classic Lining"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The notes use an arrow bullet list instead of a numbered list. It is closed with
        ' EndBulletListRowHTML, in the same way numbered rows are closed by their own end call.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called separately for each bullet rather than stored once.
        AppendBulletItemHTMLArrow(GetArrowColor(), "There are many methods for constructing and inserting linings.  This document does not include specialized tailoring techniques.  Consult other sewing references for more advanced tailoring methods.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The lining for the classic jacket is depicted in the following illustrations.  Steps to complete the lining for other styles is essentially the same.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Linings are generally constructed in the same manner as the outer garment and should be completed prior to insertion into the garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining seam allowances are usually pressed open.  Seam finishes are not necessary unless the lining fabric ravels.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The garment and sleeve linings should be hemmed shorter than the main garment to prevent them from peeking out.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertStepLabelHTML("Sew Center Back Pleat", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste along marked pleat line as shown.", sBodyText)
        AppendNumberedListItemHTML("Pull the pleat apart and press flat with the fold line directly on top of the basted pleat line.", sBodyText)
        AppendNumberedListItemHTML("Baste across the top of the pleat to hold in place.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches prior to hemming the garment.", sBodyText)
        AppendNumberedListItemHTML("Repeat the above steps to complete the action pleat in the back lining.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Both pleat images are placed side by side with empty captions, followed by a divider
        ' before the next label.
        sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
        sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
        InsertImageDivider()

        InsertStepLabelHTML("Make the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("If the back shoulder line is longer than the front shoulder line, two small circles will be drawn on the back shoulder line.", sBodyText)
        AppendNumberedListItemHTML("Bring the two circles together to form a small tuck and baste. Press the tuck toward the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front lining to the back lining at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
        ' For UClosure 7 the zipper type both rewrites sFClosure for the construction image and
        ' selects the side seam text. Type 3 joins only the right seam, and other types join the
        ' right seam fully and the left seam up to the zipper marking. Example: ZipperType 2 sets
        ' INV, so the image becomes NECKLINES\LININGS\INVLiningClassic followed by the waist fit
        ' text and .png.
        Select Case udtStyle.UClosure
            Case 7
                Select Case udtSetting.ZipperType
                    Case 3
                        sFClosure = "SEP"
                    Case 2
                        sFClosure = "INV"
                    Case Else
                        sFClosure = "ZIP"
                End Select
                ' A second select on the same ZipperType. Only type 3 has its own text, while type
                ' 2 and all others share the two-seam lines.
                Select Case udtSetting.ZipperType
                    Case 3
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining front to the lining back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining front to the lining back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the hemline to the zipper marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                        AppendNumberedListItemHTML("Press the sideseams open.", sBodyText)
                End Select
            ' Any other front closure keeps the abbreviation from GetGSFrontClosureAbbr and joins
            ' both side seams with the same text.
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, pin the lining front to the lining back at sideseams matching marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the hemline to the armhole.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the sideseams.", sBodyText)
        End Select
        ' A positive SleeveStyle adds this sleeve insertion line and, later, the sleeve hem lines
        ' and the third picture. Zero or below gets the armhole clean finish instead.
        If udtStyle.SleeveStyle > 0 Then AppendNumberedListItemHTML("Insert the sleeve into the lining armholes in the same manner as the sleeves for the main garment.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningShoulderTuck.png"
        ' The path depends on sFClosure and sWaistFit. Example: with sFClosure ZIP it resolves to
        ' NECKLINES\LININGS\ZIPLiningClassic followed by the waist fit text and .png.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\LININGS\" & sFClosure & "LiningClassic" & sWaistFit & ".png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
        InsertImageDivider()

        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the front and back neckline facings and stitch to the markings near the hemline.", sBodyText)
        AppendNumberedListItemHTML("Fold the garment up, press, and baste along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Slipstitch the garment hemline to the garment tucking the side of the hemline inside the facing, as shown.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches.", sBodyText)
        AppendNumberedListItemHTML("Lay the garment out and smooth the lining along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Trim the lining hem allowance along the bottom of the garment hemline.", sBodyText)
        ' The shortening range is built by SetUnitTextPositions, which is called with a pair of
        ' values for each end of the range.
        AppendNumberedListItemHTML("Press the lining hemline up twice such that the lining hemline is about " & SetUnitTextPositions("1/2", "1.25") & " to " & SetUnitTextPositions("1", "2.5") & " shorter than the garment.", sBodyText)
        AppendNumberedListItemHTML("Slipstitch or clean finish the lining hemline.", sBodyText)
        AppendNumberedListItemHTML("Tack the lining to the garment at the seams.", sBodyText)
        ' Uses the same positive SleeveStyle test as the construction block, so the sleeve hem
        ' steps appear only when the sleeve insertion line was written.
        If udtStyle.SleeveStyle > 0 Then
            AppendNumberedListItemHTML("Hem the sleeve and smooth the lining down over the sleeve along the hemline.", sBodyText)
            AppendNumberedListItemHTML("Trim the sleeve lining along the sleeve hemline.", sBodyText)
            AppendNumberedListItemHTML("Press the sleeve lining up twice and stitch to secure.", sBodyText)
            AppendNumberedListItemHTML("Slipstitch or tack the sleeve lining to the sleeve.", sBodyText)
        Else
            AppendNumberedListItemHTML("Clean finish the lining armholes in the same manner as the main garment.", sBodyText)
        End If
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' The third lining image is added only for sleeved garments, which keeps the pictures in
        ' line with the sleeve steps.
        If udtStyle.SleeveStyle > 0 Then
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic3.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Follows the classic lining's structure, but the side seams are always joined with a single
    ''' line, no closure abbreviation is read, and the construction image name ends in Seams instead
    ''' of starting with a closure prefix.
    ''' </summary>
    Friend Sub SewCasualJacketLining(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    SewCasualJacketLining
        ' Description :    Places instructions for sewing the jacket lining for a casual jacket.
        '
        ' Created     :    28-Jul-2019
        ' Modified    :    28-Jul-2019
        '********************************************************************************************************************************************
        Dim sWaistFit As String = GetGSWaistFit()
        ' Sew Lining
        giStepCounter = giStepCounter + 1
        ' One step number covers the whole casual lining section.
        sStepTitle = "Sew Lining"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "There are many methods for constructing and inserting linings.  This document does not include specialized tailoring techniques.  Consult other sewing references for more advanced tailoring methods.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The lining for the classic jacket is depicted in the following illustrations.  Steps to complete the lining for other styles is essentially the same.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Linings are generally constructed in the same manner as the outer garment and should be completed prior to insertion into the garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining seam allowances are usually pressed open.  Seam finishes are not necessary unless the lining fabric ravels.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The garment and sleeve linings should be hemmed shorter than the main garment to prevent them from peeking out.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertStepLabelHTML("Sew Center Back Pleat", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste along marked pleat line as shown.", sBodyText)
        AppendNumberedListItemHTML("Pull the pleat apart and press flat with the fold line directly on top of the basted pleat line.", sBodyText)
        AppendNumberedListItemHTML("Baste across the top of the pleat to hold in place.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches prior to hemming the garment.", sBodyText)
        AppendNumberedListItemHTML("Repeat the above steps to complete the action pleat in the back lining.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
        sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
        InsertImageDivider()

        InsertStepLabelHTML("Make the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("If the back shoulder line is longer than the front shoulder line, two small circles will be drawn on the back shoulder line.", sBodyText)
        AppendNumberedListItemHTML("Bring the two circles together to form a small tuck and baste. Press the tuck toward the center back seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front lining to the back lining at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
        ' A single side seam line is used whatever the front closure, unlike the zipper-dependent
        ' text in the classic lining.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front lining to the back lining at the sideseams.", sBodyText)
        If udtStyle.SleeveStyle > 0 Then AppendNumberedListItemHTML("Insert the sleeve into the lining armholes in the same manner as the sleeves for the main garment.", sBodyText)
        AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningShoulderTuck.png"
        ' Built from sWaistFit alone: NECKLINES\LININGS\LiningClassic, then the waist fit text,
        ' then Seams.png.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic" & sWaistFit & "Seams.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
        InsertImageDivider()

        InsertStepLabelHTML("Attach the Lining", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back lining to the front and back neckline facings and stitch to the markings near the hemline.", sBodyText)
        AppendNumberedListItemHTML("Fold the garment up, press, and baste along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Slipstitch the garment hemline to the garment tucking the side of the hemline inside the facing, as shown.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches.", sBodyText)
        AppendNumberedListItemHTML("Lay the garment out and smooth the lining along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Trim the lining hem allowance along the bottom of the garment hemline.", sBodyText)
        ' The same paired-value range as in the classic lining.
        AppendNumberedListItemHTML("Press the lining hemline up twice such that the lining hemline is about " & SetUnitTextPositions("1/2", "1.25") & " to " & SetUnitTextPositions("1", "2.5") & " shorter than the garment.", sBodyText)
        AppendNumberedListItemHTML("Slipstitch or clean finish the lining hemline.", sBodyText)
        AppendNumberedListItemHTML("Tack the lining to the garment at the seams.", sBodyText)
        ' As in the classic lining, a positive SleeveStyle chooses the sleeve lining steps over
        ' the armhole finish.
        If udtStyle.SleeveStyle > 0 Then
            AppendNumberedListItemHTML("Hem the sleeve and smooth the lining down over the sleeve along the hemline.", sBodyText)
            AppendNumberedListItemHTML("Trim the sleeve lining along the sleeve hemline.", sBodyText)
            AppendNumberedListItemHTML("Press the sleeve lining up twice and stitch to secure.", sBodyText)
            AppendNumberedListItemHTML("Slipstitch or tack the sleeve lining to the sleeve.", sBodyText)
        Else
            AppendNumberedListItemHTML("Clean finish the lining armholes in the same manner as the main garment.", sBodyText)
        End If
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        ' The sleeve picture follows the same positive SleeveStyle test as the text above it.
        If udtStyle.SleeveStyle > 0 Then
            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "NECKLINES\LININGS\LiningClassic3.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Writes a single long list for a slit front neckline, then three rows of illustrations. Front
    ''' code 16 changes the text in two places: ease basting replaces the garment staystitch line,
    ''' and the attach step gathers the neckline before it is stitched.
    ''' </summary>
    Friend Sub SewSlitNecklineFacing(ByRef sBodyText As String)
        '********************************************************************************************************************************************
        ' Procedure   :    SewSlitNecklineFacing
        ' Description :    Places instructions for sewing an slit neckline
        '
        ' Created     :    27-Apr-2024
        ' Modified    :    27-Apr-2024
        '********************************************************************************************************************************************

        sStepTitle = "Slit Neckline Facing"
        ' The counter is advanced after the title string is set and before the divider, which is
        ' the same effective order as the other writers.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        InsertGSNoteHTML("Trim the lower part of one neckline facing section along the markings as shown before cutting the pattern on the fabric.", sBodyText)
        InsertGSNoteHTML("Seam finishes will vary with the type of fabric and the interfacing selected and are not shown.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the front and back neckline facings. If using iron-on interfacing, trim the seam allowances of the interfacing before applying to the facing.", sBodyText)
        ' Code 16 swaps the garment staystitch line for ease basting. The facing staystitch line
        ' appears in both branches.
        Select Case udtStyle.FNeckline
            Case 16
                AppendNumberedListItemHTML("Baste two rows of ease stitches along the neck seamline on the garment.", sBodyText)
                AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the garment front and back.", sBodyText)
                AppendNumberedListItemHTML("Staystitch just inside the seam line along the neck edge of the front and back facing.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Reinforce the slash opening as shown.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front neck facing to back neck facing at the shoulder seams.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances, if desired and press.", sBodyText)
        AppendNumberedListItemHTML("Finish the outside raw edges of the front and back facings as desired.", sBodyText)
        ' The attach text has to match the preparation choice above: code 16 pulls up the ease
        ' basting before stitching, and other codes pin and stitch directly.
        Select Case udtStyle.FNeckline
            Case 16
                AppendNumberedListItemHTML("With RIGHT sides together, pin the neckline facing to the garment matching shoulder seams and centers.", sBodyText)
                AppendNumberedListItemHTML("Pull up the basting threads to gather the neckline evenly distributing the fullness and pinning as you go.", sBodyText)
                AppendNumberedListItemHTML("Stitch the facing to the garment along the neck seam.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, pin and stitch the neckline facing to the garment matching shoulder seams and center front and center back.", sBodyText)
        End Select
        ' The slash is stitched only after the facing is attached and is cut afterward, so the cut
        ' through both layers stops at the stitched point.
        AppendNumberedListItemHTML("Stitch along the slash opening as marked.", sBodyText)
        AppendNumberedListItemHTML("Slash down through the slit opening to but not through the stitching at the point, as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim and grade the seam allowances keeping the garment seam wider than the facing seam.", sBodyText)
        AppendNumberedListItemHTML("Press both seam allowances toward the facing and understitch close to the seam line though the facing and both seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Press the facing to the inside of the garment and tack in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' PlaceStaystitching runs before the three image rows are placed.
        PlaceStaystitching()
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\NC\NCSlitINT.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\NC\NCJewelINT.png"
        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\NC\NCMakeSlitFacing.png"
        ' Three-image rows take three captions. The front and back images are labeled Front and
        ' Back, and the facing preparation image has no caption.
        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back", String.Empty)
        InsertImageDivider()
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCSlitFacing.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\NC\NCJewelFacing.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        InsertImageDivider()
        ' The last row pairs the trimmed front and back facings with the shared understitch
        ' illustration, matching the final items of the list.
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCSlitFacingTrim.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\NC\NCJewelFacingTrim.png"
        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back", String.Empty)
    End Sub
End Module
