#Region "Option Statements"
Option Explicit On
Option Strict On
#End Region

''' <summary>
''' Writes the seam-sewing steps of the guide as HTML into the caller's sBodyText and places the
''' matching pictures. The routines read the shared style records udtStyle, udtStyleText and
''' udtSetting, and raise giStepCounter once for each step title they write.
''' </summary>
Friend Module modGSSeams
    '************************************************************************************************
    Private sImageName As String
    ''' <summary>
    ''' These are scratch fields shared by the routines in this module. Each one is assigned before
    ''' it is read in the routines shown, so no value carries over from one call to the next.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' sFClosure and sBClosure keep the front and back closure abbreviations for one run of
    ''' SewUpperCenterSeams. They are filled only after the jumpsuit and small-pattern exits, and
    ''' then compared with "ZIP" to pick which center seams get zipper wording. A routine that reads
    ''' them must assign them first.
    ''' </summary>
    Private sFClosure As String
    ''' <summary>
    ''' sBClosure is read together with sFClosure in the combined test. For example, when sFClosure
    ''' is "ZIP" and sBClosure holds any other text, the combined test fails and the front-only
    ''' zipper branch runs instead.
    ''' </summary>
    Private sBClosure As String
    ''' <summary>
    ''' SewSideseamSlits joins this text into the slit picture's file name, so the value held here
    ''' when that picture is built decides which picture file is requested.
    ''' </summary>
    Private sWaistFit As String
    '************************************************************************************************
    Private ReadOnly sColSpan As String = "3"
    '************************************************************************************************
    
    '************************************************************************************************
    'Sew Center Seams
    '************************************************************************************************
    Friend Sub SewUpperCenterSeams(ByRef sBodyText As String)
        ' Garment types 5 and 12 get the jumpsuit version of the center seams, and so does any
        ' Bodysuit style whatever its garment type. On that path none of the flags, the counter or
        ' the pictures below are touched here.
        If giGarmentType = 5 Or giGarmentType = 12 Or udtStyleText.UStyle = "Bodysuit" Then
            ' VB's Or does not short-circuit, so all three comparisons are evaluated and any one
            ' of them picks this path. For example, garment type 11 with UStyle "Bodysuit" comes
            ' here, while type 11 with any other style goes on to the regular center seams.
            ' Whatever SewJumpsuitCenterSeams writes is the whole output of this call, and
            ' UpperCenterSeamsPics is not reached.
            SewJumpsuitCenterSeams(sBodyText)
        Else
            'Doll has implied back center seams - for WTD doll patterns
            If gbSmallPatterns Then
                ' The doll pattern path hands the caller's text to SewWTDUpperCenterSeams. This
                ' routine's own title, lists and UpperCenterSeamsPics do not run for small
                ' patterns.
                SewWTDUpperCenterSeams(sBodyText)
                ' Small patterns leave before the closures are read and before the center seam
                ' flags are updated. The flags therefore keep whatever values they had before this
                ' call.
                Exit Sub
            End If

            ' The waist fit text is stored in the shared field here. Later in this routine only
            ' the two closure abbreviations are compared, and SewSideseamSlits fetches the waist
            ' fit again before it uses the field.
            sWaistFit = GetGSWaistFit()
            ' Each abbreviation is fetched once per call and kept in the module fields, so every
            ' branch test further down compares against the same pair of values.
            sFClosure = GetGSFrontClosureAbbr()
            ' The flags computed just below depend only on the udtStyle numbers and not on either
            ' abbreviation. The abbreviations matter only when the seam lists are chosen.
            sBClosure = GetGSBackClosureAbbr()

            ' The two Select blocks below only ever set the center seam flags to True and never
            ' clear them. A flag set by an earlier call, or by code outside this routine, stays
            ' set for the branches that follow. The front seam is set for front neckline 19 or 100
            ' with upper closure 0 or 7.
            Select Case udtStyle.FNeckline
                ' Example: FNeckline 19 with UClosure 7 sets the front flag. FNeckline 19 with
                ' UClosure 3 leaves it as it was, and FNeckline 5 skips the inner test altogether.
                Case 19, 100
                    ' The inner Select is reached only for the two neckline values above, so
                    ' UClosure on its own never sets the front flag.
                    Select Case udtStyle.UClosure
                        Case 0, 7
                            ' The flag is a shared global and not a local, so a value set here
                            ' outlives this call.
                            gbGSFCenterSeam = True
                    End Select
            End Select

            ' A back center seam is set for back neckline 100 with back closure 0, and separately
            ' for back style 2 below.
            Select Case udtStyle.BNeckline
                ' Example: BNeckline 100 with BClosure 0 sets the back flag. BNeckline 100 with
                ' BClosure 1 does not, unless the back style test below sets it.
                Case 100
                    Select Case udtStyle.BClosure
                        Case 0
                            ' Like the front flag, this assignment can only turn the back flag on.
                            gbGSBCenterSeam = True
                    End Select
            End Select

            ' The back style test is independent of neckline and closure. For example, BNeckline 5
            ' with BClosure 1 and CbBackStyle 2 still sets the back flag.
            If udtStyle.CbBackStyle = 2 Then
                gbGSBCenterSeam = True
            End If


            ' The counter is raised once for each written step, before its title. This happens
            ' only after the jumpsuit and small-pattern paths have returned, so those calls leave
            ' the numbering to the routine they call.
            giStepCounter += 1
            ' sStepTitle is the shared module field. Every step routine here overwrites it just
            ' before writing its title, so after this call it holds "Center Seams".
            sStepTitle = "Center Seams"
            ' The image divider goes in before the step title. Every step routine in this module
            ' uses this same order.
            InsertImageDivider()
            ' The title is appended to the caller's text, and every label and list written below
            ' follows it in sBodyText.
            InsertStepTitleHTML(sStepTitle, sBodyText)

            ' Branch order matters. Both closures ZIP is tested first, then a front zipper alone,
            ' then a back zipper alone, then no zipper at either center. The test compares the
            ' abbreviation text, so it must match exactly what GetGSFrontClosureAbbr and
            ' GetGSBackClosureAbbr return, letter case included.
            If sFClosure = "ZIP" And sBClosure = "ZIP" Then
                ' Only zipper types 0, 1 and 3 write anything here. For any other type this branch
                ' has already written the step title, but no label or list follows for the center
                ' seams.
                Select Case udtSetting.ZipperType
                    ' Zipper types 0 and 1 share the wording for a marked, partly basted zipper
                    ' opening. The kick pleat test inside picks between two lists.
                    Case 0, 1
                        ' This label text, double space included, is repeated for zipper type 3.
                        ' An edit to one should be made to both.
                        InsertStepLabelHTML("Center Front  and Center Back Seams", sBodyText)
                        ' A kick pleat on either center switches the whole combined list to the
                        ' kick pleat wording.
                        If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
                            ' The True argument and the shared column span text "3" are passed the
                            ' same way to every numbered list this module opens.
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                            ' The seam is basted from the marking to the neckline to hold the
                            ' zipper opening closed. It is stitched below the marking only down to
                            ' the pleat corner, which gives the diagonal clip a fixed stop.
                            AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                            ' Items are numbered in the order they are appended, so this list
                            ' reads mark, finish, baste, stitch, clip, press, top stitch.
                            AppendNumberedListItemHTML("Apply desired seam finish prior to inserting the zipper.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together, baste the center seam line from the zipper marking to the neckline.", sBodyText)
                            AppendNumberedListItemHTML("Stitch the center seamline from the zipper marking down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                            ' The clip goes to the corner where the stitching pivots, which is the
                            ' end of the seam sewn by the step before.
                            AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                            ' Only the seam is pressed open. The pleat is pressed to one side, so
                            ' the top stitching that follows holds it there.
                            AppendNumberedListItemHTML("Press the center front seam open and the kick pleat to one side.", sBodyText)
                            AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

                            ' This closes the kick pleat list. On every path in this module, each
                            ' CreateNumberedListRowHTML call is matched by one
                            ' EndNumberedListRowHTML call before the next label or picture.
                            EndNumberedListRowHTML(sBodyText)
                        Else
                            ' With no kick pleat at either center, one shared list covers both
                            ' seams. It ends with a single step that repeats the front
                            ' instructions for the back.
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                            ' Unlike the kick pleat list, this marking step speaks of both center
                            ' seams and does not mention hip depth.
                            AppendNumberedListItemHTML("Mark the location for the zipper on the center seams.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
                            AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                            ' Without a kick pleat, the seam is stitched from the hem to the
                            ' zipper marking and basted above it. The clip at the marking lets the
                            ' basted part lie flat for the zipper.
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seam along the seamline from the hemline to the zipper marking.", sBodyText)
                            ' Basting above the marking keeps the opening closed while the zipper
                            ' goes in. The stitched part below it is permanent.
                            AppendNumberedListItemHTML("Baste the center seam line from the zipper marking to the neckline.", sBodyText)
                            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                            AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                            ' The back seam gets this one repeat step and no separate items, so
                            ' both seams share one number range.
                            AppendNumberedListItemHTML("Repeat the above steps for the center back seam.", sBodyText)

                            ' This closes the no-pleat list for the combined zipper case.
                            EndNumberedListRowHTML(sBodyText)
                        End If
                    ' Type 3 does not test FKickPleat or BKickPleat, so a kick pleat at either
                    ' center leaves this wording unchanged.
                    Case 3
                        ' The same combined label as for zipper types 0 and 1.
                        InsertStepLabelHTML("Center Front  and Center Back Seams", sBodyText)

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                        ' Zipper type 3 bastes each center seam from hem to neckline, with no
                        ' marking or clip step.
                        AppendNumberedListItemHTML("Baste the center front seam from hemline to neckline.", sBodyText)
                        ' Each seam is pressed open straight after it is basted, front first and
                        ' then back.
                        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                        AppendNumberedListItemHTML("Baste the center back seam from hemline to neckline.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)

                        ' This closes the type 3 list. No further center seam output follows in
                        ' the combined branch.
                        EndNumberedListRowHTML(sBodyText)
                End Select
            Else
                ' With a front zipper only, the back center seam is written after the zipper list,
                ' and only when the back flag is set. The train style is not consulted on this
                ' path.
                If sFClosure = "ZIP" Then
                    ' On the front-only path, the zipper type picks the front wording. A type
                    ' other than 0, 1 or 3 writes nothing for the front, but still reaches the
                    ' back flag test below.
                    Select Case udtSetting.ZipperType
                        Case 0, 1
                            ' This front label keeps the same double space as the combined label.
                            InsertStepLabelHTML("Center Front  Seam", sBodyText)
                            ' Only the front pleat is tested here, because the back seam has its
                            ' own pleat test further down.
                            If udtStyle.FKickPleat = True Then
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                ' This is the same text as the combined kick pleat list, except
                                ' that each step names the center front seam.
                                AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish prior to inserting the zipper.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, baste the center front seam line from the zipper marking to the neckline.", sBodyText)
                                ' The permanent stitching runs from the zipper marking down to the
                                ' pleat corner, so the part above the marking stays basted for the
                                ' zipper.
                                AppendNumberedListItemHTML("Stitch the center front seamline from the zipper marking down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Press the center front seam open and the kick pleat to one side.", sBodyText)
                                AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            Else
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                ' This list ends after the front seam. Unlike the combined list,
                                ' it has no repeat step for the back.
                                AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along the seamline from the hemline to the zipper marking.", sBodyText)
                                AppendNumberedListItemHTML("Baste the center front seam line from the zipper marking to the neckline.", sBodyText)
                                AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                                ' This closes the front-only no-pleat steps. The back seam, if
                                ' any, gets its own label and list below.
                                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            End If
                        Case 3
                            ' Type 3 on the front-only path bastes only the front seam from hem to
                            ' neckline.
                            InsertStepLabelHTML("Center Front  Seam", sBodyText)
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                            AppendNumberedListItemHTML("Baste the center front seam from hemline to neckline.", sBodyText)
                            AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)

                            EndNumberedListRowHTML(sBodyText)
                    End Select

                    ' Example: with a front zipper only, BNeckline 100 and BClosure 0 set the back
                    ' flag above. The front zipper list is then followed by a Center Back Seam
                    ' label and list.
                    If gbGSBCenterSeam Then
                        InsertStepLabelHTML("Center Back Seam", sBodyText)
                        ' The back carries no zipper on this path, so the pleated back seam is
                        ' sewn from the neckline to the pleat corner with no zipper marking.
                        If udtStyle.BKickPleat = True Then
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                            ' The stitching pivots across the pleat top, which gives the diagonal
                            ' clip in the next step its stop.
                            AppendNumberedListItemHTML("Stitch the center back seamline from the neckline down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                            AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                            AppendNumberedListItemHTML("Press the center back seam open and the kick pleat to one side.", sBodyText)
                            AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

                            EndNumberedListRowHTML(sBodyText)
                        Else
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                            ' Without a pleat, the back seam is stitched full length from hemline
                            ' to neckline, then finished and pressed.
                            AppendNumberedListItemHTML("With RIGHT sides together, stitch center back seam along the seamline from the hemline to the neckline.", sBodyText)
                            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            AppendNumberedListItemHTML("Press the center back seam.", sBodyText)

                            EndNumberedListRowHTML(sBodyText)
                        End If
                    End If

                Else
                    ' With a back zipper only, the flagged front seam is written before the back
                    ' zipper seam, so the steps read front then back.
                    If sBClosure = "ZIP" Then
                        ' When the front flag is False, this branch writes only the back zipper
                        ' wording.
                        If gbGSFCenterSeam = True Then
                            ' The front label sits before the back zipper label, so the numbered
                            ' steps read front then back.
                            InsertStepLabelHTML("Center Front Seam", sBodyText)
                            If udtStyle.FKickPleat = True Then
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                ' The front carries no zipper here, so the kick pleat seam runs
                                ' from the neckline down to the pleat corner with no zipper
                                ' marking.
                                AppendNumberedListItemHTML("Stitch the center front seamline from the neckline down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Press the center front seam open and the kick pleat to one side.", sBodyText)
                                AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            Else
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                ' A plain front seam is stitched full length because no zipper is
                                ' in the front on this path.
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center front seam from the hemline to the neckline.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            End If
                        End If

                        ' The zipper type rule from the combined branch applies here too. Types 0
                        ' and 1 get marking, basting and clipping steps, type 3 is basted full
                        ' length, and any other type writes nothing for the back seam.
                        Select Case udtSetting.ZipperType
                            ' Example: zipper type 2 with a back zipper only. The front seam is
                            ' still written when its flag is set, but nothing is written for the
                            ' back seam.
                            Case 0, 1
                                InsertStepLabelHTML("Center Back Seam", sBodyText)
                                If udtStyle.BKickPleat = True Then
                                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                    ' This is the same as the combined kick pleat list, except
                                    ' that each step names the center back seam.
                                    AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                                    AppendNumberedListItemHTML("Apply desired seam finish prior to inserting the zipper.", sBodyText)
                                    AppendNumberedListItemHTML("With RIGHT sides together, baste the center back seam line from the zipper marking to the neckline.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch the center back seamline from the zipper marking down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                                    AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                                    AppendNumberedListItemHTML("Press the center back seam open and the kick pleat to one side.", sBodyText)
                                    AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

                                    EndNumberedListRowHTML(sBodyText)
                                Else
                                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                    ' The no-pleat back zipper list mirrors the front-only one:
                                    ' stitch to the marking, baste above, clip, press.
                                    AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam.  The zipper length must extend just past the fullest part of the lower body. Shorten the zipper, if necessary.", sBodyText)
                                    AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam along the seamline from the hemline to the zipper marking.", sBodyText)
                                    AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the neckline.", sBodyText)
                                    AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                                    AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)

                                    EndNumberedListRowHTML(sBodyText)
                                End If
                            Case 3
                                ' Type 3 bastes the back seam full length with no marking, clip or
                                ' pleat test.
                                InsertStepLabelHTML("Center Back Seam", sBodyText)
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                AppendNumberedListItemHTML("Baste the center back seam from hemline to neckline.", sBodyText)
                                AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                        End Select

                    Else
                        ' With no zipper, each center seam is written only when its own flag is
                        ' set. A garment with neither flag and no train style gets the step title
                        ' with no list under it.
                        If gbGSFCenterSeam = True Then
                            ' The no-zipper front list uses the same wording as the front list in
                            ' the back-zipper branch.
                            InsertStepLabelHTML("Center Front Seam", sBodyText)
                            If udtStyle.FKickPleat = True Then
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                AppendNumberedListItemHTML("Stitch the center front seamline from the neckline down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Press the center front seam open and the kick pleat to one side.", sBodyText)
                                AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            Else
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                ' Stitched from hemline to neckline, because neither center
                                ' carries a zipper here.
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center front seamline from the hemline to the neckline.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            End If
                        End If

                        ' With no zipper at either center, a train style of 100 also forces a back
                        ' center seam, even when the back flag is not set. The zipper branches
                        ' above do not test the train style.
                        If gbGSBCenterSeam = True Or udtStyle.TrainStyle = 100 Then
                            ' Example: with neither flag set, TrainStyle 100 alone writes this
                            ' back list. When the back flag is also set, the single If still
                            ' writes the list only once.
                            InsertStepLabelHTML("Center Back Seam", sBodyText)
                            ' The back pleat test applies to the train case too, so TrainStyle 100
                            ' with BKickPleat gives the pleat wording.
                            If udtStyle.BKickPleat = True Then
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                AppendNumberedListItemHTML("Stitch the center back seamline from the neckline down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                                AppendNumberedListItemHTML("Press the center back seam open and the kick pleat to one side.", sBodyText)
                                AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            Else
                                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                                ' This plain back seam wording matches the one in the front-zipper
                                ' branch, except that it says "along" the seamline.
                                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center back seamline from the hemline to the neckline.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)

                                EndNumberedListRowHTML(sBodyText)
                            End If
                        End If
                    End If

                End If

            End If

            ' The pictures are placed on every call that reaches this point, including one where
            ' no seam list was written above.
            UpperCenterSeamsPics()

        End If

    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'Sew Kick Pleat
    '************************************************************************************************
    Friend Sub SewSheathKickPleat(ByRef sBodyText As String)

        ' Here the title is stored before the counter is raised, unlike most routines. The order
        ' has no effect, because the title is read only when it is written below.
        sStepTitle = "Sew Kick Pleat"

        ' The counter is raised once for this single step title.
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One numbered list holds all the kick pleat steps. No label is written above it.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The pleat edges are finished first because they stay open below the pleat corner. The
        ' same list is used for front and back pleats, and only the picture changes.
        AppendNumberedListItemHTML("Clean finish the raw edges on each side of the pleat.", sBodyText)
        ' The stitching starts at the neckline, so this list describes a pleated center seam with
        ' no zipper opening.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seamline from the neckline down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
        ' The diagonal clip goes into the corner where the seam pivoted in the previous step.
        AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
        AppendNumberedListItemHTML("Press the center seam open and the kick pleat to one side.", sBodyText)
        ' The top stitching across the pleat top is the last item, after the pleat has been
        ' pressed to one side.
        AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)

        ' The list is closed before any picture is placed, so the picture follows the steps.
        EndNumberedListRowHTML(sBodyText)

        ' When both pleats are set, only the front picture is placed. When neither is set, the
        ' steps are still written but no picture follows.
        If udtStyle.FKickPleat = True And udtStyle.BKickPleat = True Then
            ' The relative path is appended to udtImagePath.GuideSheets with no separator added.
            ' GuideSheets must therefore supply its own trailing separator for the name to
            ' resolve, and the same holds for every picture path built in this module.
            sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\NCSheathKickPleatCF.png"
            ' No sBodyText is passed to the picture call. The caption argument is String.Empty.
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
            ' Example: FKickPleat True with BKickPleat False reaches here and places the same CF
            ' picture as the both-set case.
            If udtStyle.FKickPleat = True Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\NCSheathKickPleatCF.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Else
                ' Example: FKickPleat False with BKickPleat True gives the CB picture. Both False
                ' fall through with the steps written and no picture.
                If udtStyle.BKickPleat = True Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\NCSheathKickPleatCB.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End If
            End If
        End If

    End Sub
    '************************************************************************************************

    '************************************************************************************************
    'Sew Shoulder Seams 
    '************************************************************************************************
    Friend Sub SewShoulderSeams(ByRef sBodyText As String)
        ' Necklines 100 and 11, 13 and 15 return before any title is written or the counter
        ' changes, so those garments get no shoulder step at all.
        Select Case udtStyle.FNeckline
            ' A one-shoulder neckline returns before anything is written.
            Case 100 'One-shoulder
                Exit Sub
            ' The off-shoulder values share the same early return, so the style text is never read
            ' for these necklines.
            Case 11, 13, 15 'Off shoulder
                Exit Sub
        End Select

        ' Style names are compared as exact strings. A style spelled any other way falls to Case
        ' Else and gets shoulder seam steps.
        Select Case udtStyleText.UStyle
            ' Raglan and Peasant styles are handled by SewRaglanSeams instead. No shoulder title
            ' or shoulder pictures are written here on that path.
            Case "Raglan", "Peasant" 'see modGSSleeves2.vb 
                ' Raglan and Peasant also skip the placket test, so a shoulder placket on these
                ' styles writes no placket step here.
                SewRaglanSeams(sBodyText)
            Case Else
                ' A shoulder placket replaces the shoulder seam step entirely. SewShoulderPlacket
                ' writes its own title and pictures.
                If udtStyle.ShoulderPlacket = True Then
                    ' SewShoulderPlacket is private to this module and is called only from here.
                    SewShoulderPlacket(sBodyText)
                Else
                    sStepTitle = "Shoulder Seams"
                    ' The counter goes up only on the plain shoulder path. The raglan and placket
                    ' routines handle numbering for their own steps.
                    giStepCounter += 1
                    InsertImageDivider()
                    InsertStepTitleHTML(sStepTitle, sBodyText)

                    ' gbShoulderGathers is a shared flag, recomputed on every pass through this
                    ' branch. It is True only when both the front dart value and the dart shape
                    ' are 100, and the value stays set after this routine returns.
                    If udtStyle.FDarts = 100 And udtStyle.FDartShape = 100 Then
                        ' Example: FDarts 100 with FDartShape 100 sets the gathers flag. FDarts
                        ' 100 with FDartShape 2 clears it.
                        gbShoulderGathers = True
                    Else
                        gbShoulderGathers = False
                    End If

                    ' One list holds every shoulder wording below. It is closed once, after the
                    ' sleeve style Select.
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                    ' Sleeve styles 13 and 16 join shoulder and sleeve in one seam, so the
                    ' stitching runs from the sleeve hem to the neck rather than from the shoulder
                    ' edge.
                    Select Case udtStyle.SleeveStyle
                        ' Sleeve styles 13 and 16 ignore both the ease and the gather flags. The
                        ' two steps here are the whole list.
                        Case 13, 16
                            AppendNumberedListItemHTML("With RIGHT sides, pin the front to the back matching the shoulder/sleeve seams.", sBodyText)
                            AppendNumberedListItemHTML("Stitch from the sleeve hem to the neck line along the seamline.", sBodyText)
                        Case Else
                            ' Shoulder ease is tested before gathers. When both flags are set,
                            ' only the ease steps are written and the gather steps are skipped.
                            If gbShoulderEase Then
                                ' gbShoulderEase is set outside this routine, and only its value
                                ' at this point is used.
                                AppendNumberedListItemHTML("Stitch one row of basting stitches along the BACK shoulder line between the ease circles.", sBodyText)
                                ' Easing bastes the back shoulder only. It is pulled up to fit the
                                ' front after the two are pinned.
                                AppendNumberedListItemHTML("With RIGHT sides, pin the front to the back matching the shoulder seams.", sBodyText)
                                AppendNumberedListItemHTML("Pull up the basting thread to ease the back shoulder seam to the front shoulder seam making certain not to form puckers.", sBodyText)
                                AppendNumberedListItemHTML("Stitch from shoulder edge to neck edge along the seamline.", sBodyText)
                                AppendNumberedListItemHTML("Apply desired seam finish and press shoulder seams flat.", sBodyText)
                            Else
                                If gbShoulderGathers Then
                                    ' The pair of unit texts is passed to SetUnitTextPositions
                                    ' together. The same pair appears in every ease-stitch step in
                                    ' this module, so an edit to one should be matched in the
                                    ' others.
                                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline between the circle markings on the front shoulder seam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                                    ' Pinning comes between basting and pulling up, so the gathers
                                    ' are drawn against the matched circle markings.
                                    AppendNumberedListItemHTML("Pin the front shoulder seam to the back shoulder seam matching the circle markings.", sBodyText)
                                    AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch along the seam line.", sBodyText)
                                    AppendNumberedListItemHTML("Remove the basting stitches.", sBodyText)
                                    AppendNumberedListItemHTML("Finish seam allowances as desired.", sBodyText)
                                Else
                                    ' The plain shoulder list has three steps and is used when
                                    ' neither ease nor gathers apply.
                                    AppendNumberedListItemHTML("With RIGHT sides, pin the front to the back matching the shoulder seam lines.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch from shoulder edge to neck edge along the seamline.", sBodyText)
                                    AppendNumberedListItemHTML("Apply desired seam finish and press shoulder seams flat.", sBodyText)
                                End If

                            End If

                    End Select

                    ' The closing call is shared by all three sleeve style paths above.
                    EndNumberedListRowHTML(sBodyText)

                    ' ShoulderSeamsPics is placed only on this plain path, after the list is
                    ' closed.
                    ShoulderSeamsPics()
                End If
        End Select

    End Sub
    '************************************************************************************************

    '************************************************************************************************
    'SewSideSeams method 2010 10 08
    '************************************************************************************************
    Friend Sub SewSideSeams(ByRef sBodyText As String)
        ' bSleeve is read only as a Case value in the gbShirtSleeve Select further down.
        Dim bSleeve As Boolean = True
        ' Only garment types 5 and 12 go to the jumpsuit side seams. Unlike the center seams, a
        ' Bodysuit style on any other garment type gets the regular side seam steps here.
        If giGarmentType = 5 Or giGarmentType = 12 Then
            ' The jumpsuit routine takes over the whole step. The sleeve hem, placket and cuff
            ' calls below are skipped on this path.
            SewJumpsuitSideseams(sBodyText)
        Else
            If gbSmallPatterns Then
                ' Small patterns use SewWTDSideSeams. The title, note, list, pictures and sleeve
                ' finishing below are all skipped.
                SewWTDSideSeams(sBodyText)
            Else

                ' As in the other step routines, the counter is raised before the divider and
                ' title.
                giStepCounter += 1
                sStepTitle = "Sew Side Seams"
                InsertImageDivider()
                InsertStepTitleHTML(sStepTitle, sBodyText)

                ' With upper closure 7, the note tells the sewer to make the LEFT seam and insert
                ' the zipper before the RIGHT seam. The closure 7 wording in the list below uses
                ' the same left and right split.
                If udtStyle.UClosure = 7 Then
                    ' The note is written into the caller's text before the list is opened, so it
                    ' sits between the title and the numbered steps.
                    InsertGSNoteHTML("Make the LEFT sideseam as described and insert the zipper prior to sewing the RIGHT sideseam.", sBodyText)
                End If

                ' Lining 2 adds a label that names the garment side seams. With any other lining
                ' value, the list follows the title or note directly.
                If udtStyle.Lining = 2 Then
                    InsertStepLabelHTML("Stitch Garment Sideseams", sBodyText)
                End If

                ' The list opened here is closed once, after the style and closure Selects,
                ' whichever case fills it.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' Style names are matched as exact strings. A style missing from these cases falls
                ' through to the closure-based wording.
                Select Case udtStyleText.UStyle
                    ' Example: with FDarts 100 the Criss Cross list has five items (baste, lap,
                    ' pull up, stitch, trim). With any other FDarts it has three (lap, stitch,
                    ' trim).
                    Case "Criss Cross"
                        ' Criss Cross gathering needs FDarts 100. The baste and pull-up steps sit
                        ' on either side of the lap step, so the list reads baste, lap and pin,
                        ' then gather.
                        If udtStyle.FDarts = 100 Then
                            AppendNumberedListItemHTML("Baste two rows of ease stitches between the ease stitch markings (small empty circles) on each sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                        End If
                        AppendNumberedListItemHTML("With RIGHT sides together, lap the right front over the left front and pin the front and back together at the sideseams.", sBodyText)
                        If udtStyle.FDarts = 100 Then
                            AppendNumberedListItemHTML("Pull up the basting stitches to gather the front sideseam to match the back sideseams at the armhole and waist. Pin the sideseams together distributing the fullness evenly.", sBodyText)
                        End If

                        AppendNumberedListItemHTML("Stitch the sideseams.", sBodyText)
                        AppendNumberedListItemHTML("Trim the seam allowances and apply any desired seam finish.", sBodyText)

                    ' Dolman and Kimono sew side and underarm as one seam, from the hem to the
                    ' sleeve hem.
                    Case "Dolman", "Kimono"
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                    ' These three styles get exactly the same four steps as Dolman and Kimono, in
                    ' a separate case.
                    Case "Raglan", "Peasant", "Warm Up"
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                    Case Else
                        ' The closure wording is reached only for styles not matched above. A
                        ' Criss Cross or Raglan with closure 7 therefore gets its style wording,
                        ' not the left and right zipper split.
                        Select Case udtStyle.UClosure
                            Case 7
                                ' Zipper type 2 stitches only the RIGHT seam and leaves the LEFT
                                ' seam open. Type 3 stitches the RIGHT seam and bastes the LEFT
                                ' one full length. Every other type stitches the LEFT seam up to
                                ' the zipper marking and bastes the rest.
                                Select Case udtSetting.ZipperType
                                    ' Type 2 leaves the LEFT seam unsewn, so its list has three
                                    ' items.
                                    Case 2
                                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                        AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                                    Case 3
                                        ' Type 3 stitches the RIGHT seam permanently and bastes
                                        ' the whole LEFT seam.
                                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                        AppendNumberedListItemHTML("With RIGHT sides together, BASTE the front to the back along the LEFT sideseam from the hemline to the armhole.", sBodyText)
                                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                        AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                                    Case Else
                                        ' Example: zipper type 0 or 1 lands here and writes five
                                        ' items, with the LEFT seam stitched to the marking and
                                        ' then basted to the armhole.
                                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the hemline to the zipper marking.", sBodyText)
                                        AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)
                                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                        AppendNumberedListItemHTML("Press the sideseam.", sBodyText)
                                End Select
                            Case Else
                                ' A Select on a Boolean. Case False gives the plain armhole
                                ' wording.
                                Select Case gbShirtSleeve
                                    Case False
                                        ' Without shirt sleeves, the seam runs only from the hem
                                        ' to the armhole.
                                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at sideseams matching marking symbols.", sBodyText)
                                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the armhole.", sBodyText)
                                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                                    ' bSleeve is never changed from True, so this case is simply
                                    ' Case True. The Select acts as an If on gbShirtSleeve: the
                                    ' side/sleeve underarm wording is used when the shirt sleeve
                                    ' flag is set, and the plain armhole wording when it is not.
                                    Case bSleeve
                                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the side/sleeve underarm seams matching marking symbols.", sBodyText)
                                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the sleeve hem.", sBodyText)
                                        AppendNumberedListItemHTML("Apply desired seam finish to sideseams.", sBodyText)
                                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                                End Select

                        End Select
                End Select

                ' The list is closed here, before the side seam pictures and any sleeve finishing
                ' step.
                EndNumberedListRowHTML(sBodyText)

                ' UpperSideseamPics is placed once after the list, whichever branch filled it.
                UpperSideseamPics()

                ' Sleeve finishing is written after the side seam pictures as separate steps. The
                ' rules are the same in each branch, in this order: a hem shape when there is no
                ' cuff, a placket when there is a cuff or a placket, then the cuffs when there is
                ' a cuff.
                Select Case udtStyle.SleeveStyle
                    ' Sleeve style 12 adds a hem shape test in front of the usual hem, placket and
                    ' cuff checks.
                    Case 12 'Puffed 'see numbered steps
                        Select Case udtStyle.SleeveHemShape
                            ' Flutter, Peasant and Ruffle hems get a hem facing only. The placket
                            ' and cuff steps are skipped for these shapes, even when a cuff value
                            ' is set.
                            Case 5 To 7 'Flutter, Peasant, Ruffle
                                ' Example: SleeveHemShape 6 with SleeveCuff 2 writes only the hem
                                ' facing.
                                SewSleeveHemFacing(sBodyText)
                            Case Else
                                ' Example: SleeveCuff 0 with SleevePlacket 0 writes the hem shape
                                ' only. SleeveCuff 0 with SleevePlacket 1 writes the hem shape,
                                ' then the placket. SleeveCuff 1 writes the placket, then the
                                ' cuffs, and no hem shape.
                                If udtStyle.SleeveCuff = 0 Then
                                    SewSleeveHemShape(sBodyText)
                                End If
                                ' A negative SleeveCuff passes neither the zero test nor the
                                ' positive test. In that case only a positive SleevePlacket can
                                ' write a step.
                                If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                                    SewSleevePlacket(sBodyText)
                                End If
                                ' Cuffs come after the placket, so the placket step is always
                                ' written before the cuff step.
                                If udtStyle.SleeveCuff > 0 Then
                                    SewSleeveCuffs(sBodyText)
                                End If
                        End Select

                    ' These sleeve styles always get the hem, placket and cuff checks, without the
                    ' shirt sleeve test used in Case Else.
                    Case 11, 13, 16, 100 ' Bell, Raglan, Sheath, One-shoulder
                        ' These are the same three tests, in the same order, as for puffed sleeves
                        ' with an ordinary hem shape.
                        If udtStyle.SleeveCuff = 0 Then
                            SewSleeveHemShape(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                            SewSleevePlacket(sBodyText)
                        End If
                        If udtStyle.SleeveCuff > 0 Then
                            SewSleeveCuffs(sBodyText)
                        End If

                    ' This covers every other sleeve style, including 0.
                    Case Else

                        ' Other sleeve styles get sleeve finishing only when the shirt sleeve flag
                        ' is set and a sleeve style is chosen. Sleeve style 0 writes no sleeve
                        ' steps here.
                        If gbShirtSleeve = True And udtStyle.SleeveStyle > 0 Then
                            ' The three tests here are the same as in the cases above, run only
                            ' after the shirt sleeve condition passes.
                            If udtStyle.SleeveCuff = 0 Then
                                SewSleeveHemShape(sBodyText)
                            End If
                            If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
                                SewSleevePlacket(sBodyText)
                            End If
                            If udtStyle.SleeveCuff > 0 Then
                                SewSleeveCuffs(sBodyText)
                            End If
                        End If

                End Select
            End If
        End If

    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'SewBodiceWaistlineSeams
    '************************************************************************************************
    Friend Sub SewBodiceWaistlineSeams(ByRef sBodyText As String)
        ' sGather holds whichever pull-up text applies. It is reused by both gather tests below.
        Dim sGather As String

        ' The counter is raised before the title, as in the other step routines.
        giStepCounter += 1
        sStepTitle = "Sew Bodice Waistline"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The list opened here holds the pinning, gathering and stitching steps, and is closed
        ' before WaistlineSeamPics.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Type 5, and type 11 with a Bodysuit style, join the bodice to pants. Every other garment
        ' type joins the bodice to a skirt.
        Select Case giGarmentType
            ' Type 5 gets the pants wording whatever its style text.
            Case 5
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice front to the pants front matching center front, sideseams, and darts or princess seams.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice back to the pants back matching center back, sideseams, and darts or princess seams.", sBodyText)
            Case Else
                ' VB's And evaluates both sides. Type 11 needs the Bodysuit style as well, while
                ' type 12 is not tested here and gets the skirt wording.
                If giGarmentType = 11 And udtStyleText.UStyle = "Bodysuit" Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice front to the pants front matching center front, sideseams, and darts or princess seams.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice back to the pants back matching center back, sideseams, and darts or princess seams.", sBodyText)
                Else
                    ' The skirt wording matches the pants wording except for the piece named.
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice front to the skirt front matching center front, sideseams, and darts or princess seams.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the bodice back to the skirt back matching center back, sideseams, and darts or princess seams.", sBodyText)
                End If
        End Select

        ' Each gather step is tested on its own. When the midriff and the lower style are both
        ' Gathered, both steps are written, one after the other.
        If udtStyleText.MidriffStyle = "Gathered" Then
            ' Example: with both the midriff and the lower style Gathered, two pull-up items are
            ' written, the midriff one first. The two texts differ only by "the" before "basting".
            sGather = "Pull up the basting stitches to gather the fabric.  Distribute the fullness evenly and pin."
            AppendNumberedListItemHTML(sGather, sBodyText)
        End If

        If udtStyleText.LStyle = "Gathered" Then
            sGather = "Pull up basting stitches to gather the fabric.  Distribute the fullness evenly and pin."
            AppendNumberedListItemHTML(sGather, sBodyText)
        End If

        ' These three closing steps are written on every path, after any gather steps.
        AppendNumberedListItemHTML("Stitch along the seamline.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
        AppendNumberedListItemHTML("Press the waistline flat.", sBodyText)

        ' The list is closed before the waistline pictures are placed.
        EndNumberedListRowHTML(sBodyText)

        ' WaistlineSeamPics runs on every call of this routine.
        WaistlineSeamPics()

    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'Sew Midriff
    '************************************************************************************************
    Friend Sub SewMidriff(ByRef sBodyText As String)

        ' Title and counter come first, and the midriff style then decides how many lists follow.
        sStepTitle = "Sew Midriff"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)


        ' Pleated and Cummerbund midriffs get a separate preparation list and an extra label, so
        ' these styles show two numbered lists under one step title.
        Select Case udtStyleText.MidriffStyle
            ' Example: a Pleated midriff writes a label, a three-step list, a second label, then
            ' the joining list.
            Case "Pleated", "Cummerbund"
                ' This preparation label is written only for these two styles.
                InsertStepLabelHTML("Prepare Midriff", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With WRONG sides together, fold and press pleats along each dotted center line matching the outer black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats down.", sBodyText)
                ' The preparation list is closed before the second label, so the two lists are
                ' numbered separately.
                EndNumberedListRowHTML(sBodyText)

                ' The second label introduces the joining list opened below.
                InsertStepLabelHTML("Stitch Midriff to Bodice", sBodyText)
        End Select

        ' The joining list is opened for every midriff style, whether or not a preparation list
        ' came before.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Only a gathered midriff is basted and pulled up here. The other styles are stitched to
        ' the bodice directly.
        If udtStyleText.MidriffStyle = "Gathered" Then
            ' The two unit texts go to SetUnitTextPositions together, as in every ease-stitch step
            ' in this module.
            AppendNumberedListItemHTML("Baste two rows of ease stitches along the top and bottom seamlines.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, print the front and back midriff sections to the front and back bodice waistlines.", sBodyText)
            ' Pull-up comes after pinning, so the gathers are drawn to fit the bodice waistline.
            AppendNumberedListItemHTML("Pull up the basting stitches to gather the fabric.  Distribute the fullness evenly and pin.", sBodyText)
            AppendNumberedListItemHTML("Stitch along the seamline.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the seam allowances down toward the midriff sections.", sBodyText)
        Else
            ' Non-gathered midriffs get four steps, starting straight with stitching.
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back midriff sections to the front and back bodice waistlines.", sBodyText)
            AppendNumberedListItemHTML("Trim the seam allowances.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the seam allowances toward the midriff sections.", sBodyText)
        End If

        ' This closes the joining list before the midriff pictures.
        EndNumberedListRowHTML(sBodyText)

        ' MidriffStylePics runs once, after either list.
        MidriffStylePics()

    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'Sew Side 2013 06 22
    '************************************************************************************************
    Friend Sub SewSideseamSlits(ByRef sBodyText As String)

        ' The picture file name is built from the waist fit text. A guide image named
        ' SideseamSlits plus that text must exist for every value GetGSWaistFit can return.
        sWaistFit = GetGSWaistFit()

        ' The title is stored before the counter is raised. The order has no effect here.
        sStepTitle = "Sideseams with Slits"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The reinforcement stitches go in before the clip, so the clip has a stitched stop. The
        ' slit edges below the marking are finished before the seam above the marking is sewn.
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the seam line on each side of the rectangle marking.", sBodyText)
        ' The clip stops at the reinforcement stitches from the previous step.
        AppendNumberedListItemHTML("Clip to the reinforcement stitches to the rectangle marking.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the sideseams from the rectangle marking to the hemline.", sBodyText)
        ' The seam is sewn only from the rectangle marking up to the armhole, so the slit below
        ' stays open.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back along the sideseams and stitch from the rectangle marking to the armhole.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press the seams.", sBodyText)

        ' The list is closed before the picture is placed.
        EndNumberedListRowHTML(sBodyText)

        ' Example: a waist fit text W gives the file SideseamSlitsW.png in the SEAMS\PLEATS folder
        ' under GuideSheets.
        sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\SideseamSlits" & sWaistFit & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    '************************************************************************************************

    '************************************************************************************************
    'SewShoulderPlacket - note the front and back shoulder marking instructions - 2009 11 14
    '************************************************************************************************
    Private Sub SewShoulderPlacket(ByRef sBodyText As String)
        ' The placket gets its own title in place of the shoulder seam title.
        sStepTitle = "Sew Shoulder Placket"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One list holds all five placket steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Interface the placket section, if desired.", sBodyText)
        ' The allowances are turned under and trimmed to half width before the fold, so the fold
        ' in the next step can encase them.
        AppendNumberedListItemHTML("Turn under the seam allowances along the center of each side of the shoulder/sleeve and press.  Trim the seam allowances to one half the width.", sBodyText)
        AppendNumberedListItemHTML("Fold each side of the shoulder/sleeve along the marked foldlines encasing the raw edges and press.", sBodyText)
        AppendNumberedListItemHTML("Top stitch close to the folded edge.", sBodyText)
        ' Fastener choice is left to the sewer, so this step lists several options.
        AppendNumberedListItemHTML("Attach snaps, buttons, snap tape, or hook and loop tape as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)
        ' ShoulderPlacketPics follows the closed list, and it is the only picture call on the
        ' placket path.
        ShoulderPlacketPics()
    End Sub
    '************************************************************************************************

    '************************************************************************************************
    '2012 12 06
    '************************************************************************************************
    Friend Sub SewTieFrontYoke(ByRef sBodyText As String)
        ' The title carries the garment type text from GetGarmentType, so the wording differs by
        ' garment.
        sStepTitle = "Sew Tie Front Yoke " & GetGarmentType(giGarmentType)
        ' The counter is raised after the title text is assembled. Only the title text depends on
        ' the garment type.
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' A single list holds the loop, yoke and tie steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The loop is finished before it is folded and stitched to the front in the next step.
        AppendNumberedListItemHTML("Clean finish loop on right and left sides.", sBodyText)
        AppendNumberedListItemHTML("Fold loop in half WRONG sides together and stitch to front matching marking symbols.", sBodyText)
        ' The stitching stops at the front circle markings so that the yoke front edges stay free
        ' as tie ends.
        AppendNumberedListItemHTML("Stitch yoke to front matching marking symbols and ending stitching at front circle markings keeping front edges of yoke free.", sBodyText)
        AppendNumberedListItemHTML("Finish seams as desired and press down toward bodice.", sBodyText)
        AppendNumberedListItemHTML("Clean finish neck and front tie ends.", sBodyText)
        ' Threading the tie ends through the loop is the last step, after the ends are finished.
        AppendNumberedListItemHTML("Slip front ends through loop.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The same tie front picture is used for every garment type, even though the title
        ' changes.
        sImageName = udtImagePath.GuideSheets & "YOKES\TieFrontYoke.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
    End Sub
    '************************************************************************************************

    '************************************************************************************************
    'Sew Yoke Seams
    '************************************************************************************************
    Friend Sub SewYokeSeams(ByRef sBodyText As String)

        ' Yoke style 100 goes to the tie front yoke, which has its own title, steps and picture.
        ' That path skips YokeSeamPics.
        If udtStyle.YokeStyle = 100 Then
            ' Yoke style 100 hands the whole step to SewTieFrontYoke, which raises the counter and
            ' writes the title itself.
            SewTieFrontYoke(sBodyText)
        Else
            ' This local hides the module-level sStepTitle. The module field is left as the
            ' previous step set it, while the title written below comes from the local.
            Dim sStepTitle As String

            ' This sets the local title and not the module field.
            sStepTitle = "Sew Yoke Seams"
            giStepCounter += 1
            InsertImageDivider()
            InsertStepTitleHTML(sStepTitle, sBodyText)

            ' A box pleat at either center front or center back selects the pleat path. The bullet
            ' list describes both pleat folds before the numbered steps begin.
            If udtStyle.CFBoxPleat = True Or udtStyle.CbBoxPleat = True Then
                ' The bullet list takes only the column span, with no True argument like the
                ' numbered lists.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                ' The first two bullets get their arrow color from GetArrowColor. The third uses
                ' the literal "green".
                AppendBulletItemHTMLArrow(GetArrowColor, "INVERTED Pleat (shown below) - with RIGHT sides together, fold the bodice along the center foldline and bring the two outside pleat markings together and press.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "BOX Pleat - with WRONG sides together, fold the bodice along the center foldline and bring the two outside pleat markings together and press.", sBodyText)
                ' This bullet offers variations and is not a step, which is why it is in the
                ' bullet list and not the numbered one.
                AppendBulletItemHTMLArrow("green", "The center pleat can be divided into two or more pleats across the yoke, if desired.  The pleat uptake can also be gathered instead of pleated.", sBodyText)

                ' The bullet list is closed before the divider and the numbered steps.
                EndBulletListRowHTML(sBodyText)

                ' An extra image divider separates the bullet list from the numbered list under
                ' the same title.
                InsertImageDivider()

                ' The pleat steps go in their own numbered list, which starts its numbering after
                ' the bullets.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' The pleat is basted along its marking lines first, so its folds hold while it is
                ' spread and basted at the top.
                AppendNumberedListItemHTML("Baste along the pleat marking lines from the hemline to the yoke seam.", sBodyText)
                AppendNumberedListItemHTML("Spread open the underfold of the pleat and align the two outside marking lines with the center of the pleat and press.", sBodyText)
                AppendNumberedListItemHTML("Baste the pleat in place along the top seam line of the bodice.", sBodyText)

                ' The yoke gather steps sit between basting the pleat and joining the yoke, so the
                ' ease rows are pulled up before the yoke seam is pinned.
                If udtSetting.YokeGathers > 0 Then
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                End If

                AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke seam to the garment and stitch.", sBodyText)
                ' The center basting is removed only after the yoke seam is stitched, so the pleat
                ' stays folded during stitching.
                AppendNumberedListItemHTML("Remove the center basting from the pleat.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams up toward the yoke.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            Else
                ' The plain yoke list is opened here. Its gather steps depend on the tests below.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                ' Gathering is written when yoke gathers are set or the lower style is Gathered.
                ' Otherwise, yoke seam 3 gathers only when FDarts is 100.
                If udtSetting.YokeGathers > 0 Or udtStyleText.LStyle = "Gathered" Then
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                Else
                    ' Example: YokeSeam 3 with FDarts 100 and no yoke gathers writes the ease
                    ' rows. YokeSeam 3 with FDarts 0, or YokeSeam 1 with FDarts 100, writes none.
                    If udtStyle.YokeSeam = 3 Then
                        If udtStyle.FDarts = 100 Then
                            AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                            AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
                        End If

                    End If
                End If

                ' Pinning and stitching the yoke follows any gather steps, so gathering is always
                ' done before the seam is sewn.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the yoke seam to the garment and stitch.", sBodyText)
                ' Only the plain yoke list has a clip step. The pleat list removes basting
                ' instead.
                AppendNumberedListItemHTML("Clip any curves or corners.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press the seams up toward the yoke.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            End If

            ' YokeSeamPics runs after either the pleat list or the plain list.
            YokeSeamPics()

        End If

    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'SewPeplumSeams (waistline seam)
    '************************************************************************************************
    Friend Sub SewPeplumSeams(ByRef sBodyText As String)
        ' sPeplumStyle carries the style name passed to the belt routines.
        Dim sPeplumStyle As String

        ' Scarf Hem is renamed to Handkerchief so it shares the circle, flounce and handkerchief
        ' steps in every peplum routine. Every other style name passes through unchanged, so a
        ' name missing from a routine's cases gets that routine's Case Else steps.
        Select Case udtStyleText.PeplumStyle
            ' Example: "Scarf Hem" is passed on as "Handkerchief", while "Circle" passes through
            ' as "Circle".
            Case "Scarf Hem"
                sPeplumStyle = "Handkerchief"
            Case Else
                sPeplumStyle = udtStyleText.PeplumStyle
        End Select

        ' Waistband is tested on the original style text, before any belt test. It returns before
        ' PeplumStylePics because SewPeplumWaistband places its own pictures.
        If udtStyleText.PeplumStyle = "Waistband" Then
            ' The waistband routine writes its own title and pictures, and no belt routine is
            ' called.
            SewPeplumWaistband(sBodyText)
            Exit Sub
        End If

        ' The four belt tests cover every pair of True and False values, so exactly one peplum
        ' routine runs. PeplumStylePics follows it once, on every path except the waistband.
        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False Then
            ' Example: BeltedFront False with BeltedBack False calls the no-belt routine. True
            ' with False calls the front-only routine.
            PeplumStyleNoBelt(sPeplumStyle, sBodyText)
            PeplumStylePics()
            Exit Sub
        End If

        If udtStyle.BeltedFront = True And udtStyle.BeltedBack = True Then
            ' With both belted, the belts sit between bodice and peplum on both sides.
            PeplumStyleBeltFrontAndBack(sPeplumStyle, sBodyText)
            PeplumStylePics()
            Exit Sub
        End If

        If udtStyle.BeltedFront = True And udtStyle.BeltedBack = False Then
            ' Only the front is belted. The peplum back joins the bodice directly.
            PeplumStyleBeltFrontOnly(sPeplumStyle, sBodyText)
            PeplumStylePics()
            Exit Sub
        End If

        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = True Then
            ' Only the back is belted. The peplum front joins the bodice directly.
            PeplumStyleBeltBackOnly(sPeplumStyle, sBodyText)
            PeplumStylePics()
            Exit Sub
        End If

    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'PeplumStyleBeltFrontOnly 2010 12 16
    '************************************************************************************************
    Friend Sub PeplumStyleBeltFrontOnly(ByVal sPeplumStyle As String, ByRef sBodyText As String)
        ' sGather is assigned only for a Gathered midriff and is read only right after it is set.
        Dim sGather As String

        ' All four peplum routines use the same title, "Sew Peplum".
        sStepTitle = "Sew Peplum"


        ' One counter step and one title per call, whichever peplum style follows.
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One numbered list holds both the belt preparation and the peplum steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Belt preparation comes before the peplum steps. A Gathered midriff only bastes here, and
        ' those rows are pulled up when the belt is joined below. Any other midriff style adds
        ' nothing at this point.
        Select Case udtStyleText.MidriffStyle
            ' The basting text covers both belt seam lines, so the belt can be gathered when it is
            ' joined to the bodice.
            Case "Gathered"
                sGather = "Baste two rows of ease stitches along the top and bottom belt seam lines.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line."
                AppendNumberedListItemHTML(sGather, sBodyText)

            ' Pleated and Cummerbund fold and stitch the same way. Only the pressing direction
            ' differs: toward the center or down.
            Case "Pleated"
                AppendNumberedListItemHTML("With WRONG sides together, fold and press pleats along each dotted center line matching the outer black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats toward the center.", sBodyText)

            Case "Cummerbund"
                AppendNumberedListItemHTML("With WRONG sides together, fold and press pleats along each dotted center line matching the outer black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats down.", sBodyText)
        End Select

        ' With only the front belted, only the front belt is joined to the bodice. The peplum back
        ' is stitched straight to the bodice back.
        Select Case sPeplumStyle
            ' Shirred bastes along the peplum side seams, so the gathering happens at the side
            ' seam step and not at the waistline.
            Case "Shirred"
                AppendNumberedListItemHTML("Baste two rows of ease stitches along the sideseams of the shirred peplum.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                ' The belt join wording depends only on the midriff style. Gathered adds the
                ' pull-up and every other style gets the plain join. This inner Select is repeated
                ' in every peplum case here.
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline.", sBodyText)
                End Select
                ' The peplum back goes straight to the bodice back, because only the front is
                ' belted.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                ' The shirred basting is pulled up here, when the side seams are joined.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams pulling up the basting stitches to gather the peplum sideseams to match the template guide.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            Case "Gathered"
                ' The gathered peplum is basted across its whole waistline before any joining
                ' step.
                AppendNumberedListItemHTML("Baste two rows of ease stitches between the center front and center back seam lines along the peplum waistline seam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back peplums to the front and back belt waistlines.", sBodyText)
                ' The peplum is gathered after it is pinned, so the fullness is matched to the
                ' seam it is pinned to.
                AppendNumberedListItemHTML("Pull up the basting stitches to gather the fabric.  Distribute the fullness evenly and pin.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamlines.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish, and press seams.", sBodyText)

            Case "Graduated"
                ' Graduated starts with the center back pleat, before the belt is joined.
                AppendNumberedListItemHTML("Fold and press to complete the center back pleat as desired.  The pleat can be folded as a box pleat, inverted box pleat, or as knife pleats.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            ' Petal and Split add a hem finish as the final item.
            Case "Petal", "Split"
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish peplum hem.", sBodyText)

            Case "Pleated"
                ' Both closure tests can pass, which writes a back seam step and then a front seam
                ' step. When neither passes, the pleats are folded with no center seam step before
                ' them.
                If udtStyle.UClosure = 3 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center back seam and stitch.  The center back seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center back seam.", sBodyText)
                End If
                If udtStyle.BClosure = 1 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center front seam and stitch.  The center front seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center front seam.", sBodyText)
                End If

                ' The marked pleats are folded after any center seam steps, so a stitched center
                ' seam can form the middle of one pleat.
                AppendNumberedListItemHTML("Fold and press to complete the marked pleats as desired.  The pleats can be folded as box pleats, inverted pleats, or knife pleats.", sBodyText)
                ' Basting the top seamline holds the pleats before the belt and bodice are joined.
                AppendNumberedListItemHTML("Baste along the top seamline to secure pleats.", sBodyText)

                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            Case "Circle", "Flounce", "Handkerchief"
                ' These styles are joined at one center seam first, before any belt or bodice
                ' step.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together along one center seam and stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the center seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            ' Any peplum style text not named above gets the plain belt join and seam steps.
            Case Else
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front belt to the front bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
        End Select

        ' One closing call for every peplum style case above.
        EndNumberedListRowHTML(sBodyText)

    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'PeplumStyleBeltBackOnly
    '************************************************************************************************
    Friend Sub PeplumStyleBeltBackOnly(ByVal sPeplumStyle As String, ByRef sBodyText As String)
        ' sGather is used the same way as in the front-only routine.
        Dim sGather As String

        ' Same title text as the other peplum routines.
        sStepTitle = "Sew Peplum"


        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One list holds both the midriff preparation and the peplum steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The midriff preparation is the same as in the front-only routine, so edits should be
        ' matched in both.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                sGather = "Baste two rows of ease stitches along the top and bottom belt seam lines.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line."
                AppendNumberedListItemHTML(sGather, sBodyText)

            Case "Pleated"
                AppendNumberedListItemHTML("With WRONG sides together, fold and press pleats along each dotted center line matching the outer black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats toward the center.", sBodyText)

            Case "Cummerbund"
                AppendNumberedListItemHTML("With WRONG sides together, fold and press pleats along each dotted center line matching the outer black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats down.", sBodyText)
        End Select

        ' This mirrors the front-only routine. The peplum front goes straight to the bodice front,
        ' and the belt is joined only at the back.
        Select Case sPeplumStyle
            Case "Shirred"
                AppendNumberedListItemHTML("Baste two rows of ease stitches along the sideseams of the shirred peplum.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                ' Here the peplum front joins the bodice before the back belt step, the reverse of
                ' the front-only order.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams pulling up the basting stitches to gather the peplum sideseams to match the template guide.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            Case "Gathered"
                ' The gathered peplum is basted across its waistline before any joining step.
                AppendNumberedListItemHTML("Baste two rows of ease stitches between the center front and center back seam lines along the peplum waistline seam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline.", sBodyText)
                End Select
                ' Here the pull-up comes after the back belt join.
                AppendNumberedListItemHTML("Pull up the basting stitches to gather the fabric.  Distribute the fullness evenly and pin.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamlines.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish, and press seams.", sBodyText)

            Case "Graduated"
                ' Graduated folds the center back pleat first, as in the other routines.
                AppendNumberedListItemHTML("Fold and press to complete the center back pleat as desired.  The pleat can be folded as a box pleat, inverted box pleat, or as knife pleats.", sBodyText)

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            ' Petal and Split again end with a hem finish.
            Case "Petal", "Split"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish peplum hem.", sBodyText)

            ' The same pair of closure tests as in the front-only routine.
            Case "Pleated"
                If udtStyle.UClosure = 3 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center back seam and stitch.  The center back seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center back seam.", sBodyText)
                End If
                If udtStyle.BClosure = 1 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center front seam and stitch.  The center front seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center front seam.", sBodyText)
                End If

                AppendNumberedListItemHTML("Fold and press to complete the marked pleats as desired.  The pleats can be folded as box pleats, inverted pleats, or knife pleats.", sBodyText)
                AppendNumberedListItemHTML("Baste along the top seamline to secure pleats.", sBodyText)

                ' After the pleats are basted, the peplum front joins the bodice directly and the
                ' belt is joined at the back.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            ' The center seam comes first, then the front join, then the back belt.
            Case "Circle", "Flounce", "Handkerchief"
                AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together along one center seam and stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the center seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            ' Any unnamed peplum style gets the plain front join and back belt join.
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline pulling up the basting stitches to evenly distribute the fabric.", sBodyText)
                    Case Else
                        AppendNumberedListItemHTML("With RIGHT sides together, stitch the back belt to the back bodice waistline.", sBodyText)
                End Select
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
        End Select

        ' One closing call for every case.
        EndNumberedListRowHTML(sBodyText)

    End Sub
    '************************************************************************************************

    '************************************************************************************************
    'PeplumStyleBeltFrontAndBack
    '************************************************************************************************
    Friend Sub PeplumStyleBeltFrontAndBack(ByVal sPeplumStyle As String, ByRef sBodyText As String)
        ' sGather is set and read only in the Gathered midriff case.
        Dim sGather As String

        ' Same title text as the other peplum routines.
        sStepTitle = "Sew Peplum"


        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One list holds both the midriff preparation and the peplum steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The same three-case midriff preparation as in the single-belt routines.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                sGather = "Baste two rows of ease stitches along the top and bottom belt seam lines.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line."
                AppendNumberedListItemHTML(sGather, sBodyText)

            Case "Pleated"
                AppendNumberedListItemHTML("With WRONG sides together, fold and press pleats along each dotted center line matching the outer black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats toward the center.", sBodyText)

            Case "Cummerbund"
                AppendNumberedListItemHTML("With WRONG sides together, fold and press pleats along each dotted center line matching the outer black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the black solid lines.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats down.", sBodyText)
        End Select

        ' With belts at both front and back, the belt sits between bodice and peplum all the way
        ' round. Each style therefore joins the belts to the bodice first and then the belts to
        ' the peplum.
        Select Case sPeplumStyle
            ' In this routine the belt join wording does not change with the midriff style, unlike
            ' the single-belt routines.
            Case "Shirred"
                AppendNumberedListItemHTML("Baste two rows of ease stitches along the sideseams of the shirred peplum.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                ' Belts are joined to the bodice before the peplum.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back bodice waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back peplum waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams pulling up the basting stitches to gather the peplum sideseams to match the template guide.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            Case "Gathered"
                ' The gathered peplum is basted across its waistline before the belts are
                ' attached.
                AppendNumberedListItemHTML("Baste two rows of ease stitches between the center front and center back seam lines along the peplum waistline seam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back bodice waistlines.", sBodyText)
                ' The gathered peplum is pinned to the belts and not to the bodice, because belts
                ' run all the way round.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back peplums to the front and back belt waistlines.", sBodyText)
                AppendNumberedListItemHTML("Pull up the basting stitches to gather the fabric.  Distribute the fullness evenly and pin.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamlines.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish, and press seams.", sBodyText)

            Case "Graduated"
                ' The center back pleat is folded first, as in the other routines.
                AppendNumberedListItemHTML("Fold and press to complete the center back pleat as desired.  The pleat can be folded as a box pleat, inverted box pleat, or as knife pleats.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back bodice waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back peplum waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            ' Petal and Split end with a hem finish, as in the other routines.
            Case "Petal", "Split"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back bodice waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back peplum waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish peplum hem.", sBodyText)

            Case "Pleated"
                ' The same closure tests as in the single-belt routines.
                If udtStyle.UClosure = 3 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center back seam and stitch.  The center back seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center back seam.", sBodyText)
                End If
                If udtStyle.BClosure = 1 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center front seam and stitch.  The center front seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center front seam.", sBodyText)
                End If

                AppendNumberedListItemHTML("Fold and press to complete the marked pleats as desired.  The pleats can be folded as box pleats, inverted pleats, or knife pleats.", sBodyText)
                AppendNumberedListItemHTML("Baste along the top seamline to secure pleats.", sBodyText)

                ' After the pleats are basted, the belts are joined first to the bodice and then
                ' to the peplum.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back bodice waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back peplum waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            Case "Circle", "Flounce", "Handkerchief"
                ' The center seam is sewn before the belt steps.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together along one center seam and stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the center seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back bodice waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back peplum waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

            ' Any unnamed style gets the belt-to-bodice and belt-to-peplum steps, followed by the
            ' seams.
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back bodice waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back belt sections to the front and back peplum waistlines.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
        End Select

        ' One closing call for every case.
        EndNumberedListRowHTML(sBodyText)

    End Sub
    '************************************************************************************************

    '************************************************************************************************
    'Peplum Style No Belt 
    '************************************************************************************************
    Friend Sub PeplumStyleNoBelt(ByVal sPeplumStyle As String, ByRef sBodyText As String)
        ' sGather is set and read only in the Gathered case.
        Dim sGather As String

        ' Same title text as the belted routines.
        sStepTitle = "Sew Peplum"


        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The list is opened here and closed inside each case below.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Unlike the belted routines, there is no midriff preparation here. The peplum style alone
        ' picks the steps.
        Select Case sPeplumStyle
            ' Gathered puts all five steps in this case and returns straight after closing the
            ' list.
            Case "Gathered"
                sGather = "Baste two rows of ease stitches between the center front and center back seam lines along the peplum waistline seam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line."
                AppendNumberedListItemHTML(sGather, sBodyText)
                ' With no belt, the gathered peplum is pinned directly to the bodice waistlines.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front and back peplums to the front and back bodice waistlines.", sBodyText)
                AppendNumberedListItemHTML("Pull up the basting stitches to gather the fabric.  Distribute the fullness evenly and pin.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamlines.", sBodyText)
                AppendNumberedListItemHTML("Trim the seam allowances, apply desired seam finish, and press seams.", sBodyText)

                EndNumberedListRowHTML(sBodyText)
                ' Each case that exits here has closed the list itself, so the output is the same
                ' as falling through to End Sub.
                Exit Sub
            Case "Shirred"
                ' Shirred bastes the side seams. They are pulled up when the front and back
                ' peplums are joined.
                AppendNumberedListItemHTML("Baste two rows of ease stitches along the sideseams of the shirred peplum.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams pulling up the basting stitches to gather the peplum sideseams to match the template guide.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

                EndNumberedListRowHTML(sBodyText)
                Exit Sub
            Case "Graduated"
                ' Graduated folds the center back pleat before joining.
                AppendNumberedListItemHTML("Fold and press to complete the center back pleat as desired.  The pleat can be folded as a box pleat, inverted box pleat, or as knife pleats.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

                EndNumberedListRowHTML(sBodyText)
                Exit Sub
            Case "Petal", "Split"
                ' Petal and Split join front and back separately, then finish the hem last.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)
                AppendNumberedListItemHTML("Clean finish peplum hem.", sBodyText)

                EndNumberedListRowHTML(sBodyText)
                Exit Sub
            Case "Pleated"

                ' Both closure tests can pass, and then both center seam steps are written.
                If udtStyle.UClosure = 3 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center back seam and stitch.  The center back seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center back seam.", sBodyText)
                End If
                If udtStyle.BClosure = 1 Then
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together at the center front seam and stitch.  The center front seam will become the center of one pleat.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finishes and press the center front seam.", sBodyText)
                End If

                AppendNumberedListItemHTML("Fold and press to complete the marked pleats as desired.  The pleats can be folded as box pleats, inverted pleats, or knife pleats.", sBodyText)
                AppendNumberedListItemHTML("Baste along the top seamline to secure pleats.", sBodyText)
                ' After the pleats are basted, front and back are joined to the bodice separately.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

                ' Pleated has no Exit Sub after closing the list. It reaches End Select and then
                ' End Sub, so the result is the same.
                EndNumberedListRowHTML(sBodyText)

            Case "Circle", "Flounce", "Handkerchief"

                ' Circle, Flounce and Handkerchief start with the single center seam.
                AppendNumberedListItemHTML("With RIGHT sides together, pin the peplum together along one center seam and stitch.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the center seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

                EndNumberedListRowHTML(sBodyText)
                Exit Sub
            Case Else
                ' Any unnamed style gets four plain joining steps.
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the bodice front along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum back to the bodice back along the waistline seam.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the peplum front to the peplum back along the shoulder and sideseams.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finishes and press the seams.", sBodyText)

                ' The Case Else list is closed here, and the routine ends.
                EndNumberedListRowHTML(sBodyText)
        End Select

    End Sub
    '************************************************************************************************

    '************************************************************************************************
    'SewPeplumWaistband
    '************************************************************************************************
    Friend Sub SewPeplumWaistband(ByRef sBodyText As String)
        ' This step replaces every other peplum step. The first picture always follows the list,
        ' and the second depends on the upper closure.
        giStepCounter += 1
        ' The waistband title is used in place of "Sew Peplum".
        sStepTitle = "Sew Waistband"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One numbered list holds all nine waistband steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Sew or iron on interfacing to wrong side of waistband, if desired.", sBodyText)
        ' One long edge is pressed under first, because it is later stitched over the seam
        ' allowance.
        AppendNumberedListItemHTML("Press under the seam allowance on one long edge.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch waistband seam to bodice waistline seam matching centers and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Trim seam and press down toward waistband.", sBodyText)
        ' Folding right sides together lets the short ends be stitched before the band is turned.
        AppendNumberedListItemHTML("With RIGHT sides together, fold waistband in half matching centers.", sBodyText)
        AppendNumberedListItemHTML("Stitch, trim, and miter the short seams.", sBodyText)
        AppendNumberedListItemHTML("Turn the waistband right side out and press.", sBodyText)
        AppendNumberedListItemHTML("Stitch the long fold edge over the seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Topstitch waistband, if desired.", sBodyText)

        ' The list is closed before either picture is placed.
        EndNumberedListRowHTML(sBodyText)

        ' This first picture is placed for every closure.
        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\ZIPPeplumWaistband1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        ' A divider separates the two pictures.
        InsertImageDivider()

        ' Upper closure 3 gets the ZIP waistband picture. Every other closure gets the SNG
        ' picture.
        Select Case udtStyle.UClosure
            ' Example: UClosure 3 gives ZIPPeplumWaistband2. UClosure 0 or any other value gives
            ' SNGPeplumWaistband.
            Case 3
                sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\ZIPPeplumWaistband2.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            Case Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\SNGPeplumWaistband.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select


    End Sub
    '************************************************************************************************
    
    '************************************************************************************************
    'SewDolmanGusset
    '************************************************************************************************
    Friend Sub SewDolmanGusset(ByRef sBodyText As String)
        ' The counter is raised before the title, as in most step routines.
        giStepCounter += 1
        sStepTitle = "Sew Dolman/Kimono Gusset"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' One list holds all the gusset steps. It is closed before the side seam pictures.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The interfacing square goes on before the slit, so the point the stitching pivots at is
        ' backed before it is cut.
        AppendNumberedListItemHTML("Apply a " & SetUnitTextPositions("1", "2.5") & " square of fusible interfacing at the circle marking on the wrong side of each front and back.", sBodyText)
        ' The underarm and side seams stop at the rectangle and diamond markings with a
        ' backstitch. This leaves the gap the gusset fills.
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the underarm seam from the wrist to the rectangle marking and backstitch.", sBodyText)
        ' The side seam stops at the diamond marking, so the gusset's pivot points stay open.
        AppendNumberedListItemHTML("Stitch the front to the back along the sideseam from the hem to the diamond marking and backstitch.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seam flat.", sBodyText)
        ' The slit is cut only after the interfacing and seams are in place.
        AppendNumberedListItemHTML("Slit the through the front and back from the underarm point to the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Spread the slit open and pin the gusset to the front and back matching the marking symbols.", sBodyText)
        ' Stitching pivots at the circle marking so that it turns from the diamond side to the
        ' rectangle side.
        AppendNumberedListItemHTML("Stitch from the diamond marking to the circle.  Pivot the needle and the circle marking and continue stitching to the rectangle markings.", sBodyText)
        AppendNumberedListItemHTML("Repeat on the other side of the gusset.", sBodyText)
        ' The gusset seams are pressed toward the garment as the last step.
        AppendNumberedListItemHTML("Press the gusset seams toward the garment.", sBodyText)

        ' The list is closed before the pictures and sleeve steps.
        EndNumberedListRowHTML(sBodyText)
        ' The gusset reuses the side seam pictures, then runs the same hem, placket and cuff
        ' checks as the side seam step, without testing the sleeve style.
        UpperSideseamPics()

        ' Example: SleeveCuff 0 writes the hem shape. SleeveCuff 0 with SleevePlacket 1 adds the
        ' placket. SleeveCuff 1 writes the placket and then the cuffs.
        If udtStyle.SleeveCuff = 0 Then
            SewSleeveHemShape(sBodyText)
        End If
        ' A negative SleeveCuff passes neither cuff test, so only a positive placket value writes
        ' a step.
        If udtStyle.SleeveCuff > 0 Or udtStyle.SleevePlacket > 0 Then
            SewSleevePlacket(sBodyText)
        End If
        ' Cuffs come after the placket, in the same order as in the side seam routine.
        If udtStyle.SleeveCuff > 0 Then
            SewSleeveCuffs(sBodyText)
        End If

    End Sub

End Module
