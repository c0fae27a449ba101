' Builds the number-to-cut part of pattern instructions for jackets and jumpsuits by appending
' HTML bullet lists to a string passed in by reference. Each routine opens a bullet-list row with
' CreateBulletListRowHTML and adds one arrow bullet per pattern piece. Pieces are chosen from the
' module-level udtStyle (coded values) and udtStyleText (display strings) records. Each routine
' then closes its row before handing the same string to the sleeve, collar, pocket and hemline
' routines, which add their own rows. The jumpsuit routine may first add a pants row from this
' module, so call order fixes section order.
Partial Module modGSPMCNumToCut

    ''' <summary>
    ''' The first Select picks body pieces by style name, and the second adds hoods, slit facings or
    ''' shrug linings independently, so "Hooded Wrap" gets its wrap pieces and then a hood. Matches
    ''' are exact string comparisons on udtStyleText.UStyle, so an unlisted or differently spelled
    ''' style falls to Case Else and gets the generic front/back rules.
    ''' </summary>
    Friend Sub GetPMCJacketsNumToCut(ByRef sBodyText As String)

        ' The row is opened before any bullet is appended and closed at the end, before the
        ' sub-section routines run, because they open rows of their own.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case Is = "Scarf Wrap", "Hooded Wrap"

                ' Wraps skip the neckline, closure, lining and dart checks; their piece list is
                ' fixed.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)

            Case Is = "Bolero"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Front - Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front - Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back - Cut 1 on fold", sBodyText)

            Case Is = "Jeans"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Yoke: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)

            ' Peplum and Tail Coat repeat the generic front/back rules of the Case Else below and
            ' add peplum or tails and belt pieces. The one divergence is an edged-only back
            ' neckline, which lists "Back: Cut 2" here but "Back: Cut 1" there.
            Case Is = "Peplum", "Tail Coat"

                ' Neckline is checked before closure, so an edged-only front yields one unfolded
                ' front whatever the closure. For example, with FNeckline neither edged nor band,
                ' UClosure = eSingleBreasted gives "Front: Cut 1 on fold". Any other closure gives
                ' "Front: Cut 2", plus a lining front when Lining is eLiningYes.
                Select Case udtStyle.FNeckline
                    Case Is = ePMCNeckline.eEdgedOnly
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Case Is = ePMCNeckline.eBandOpeningStandBandBandFacing
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Is = ePMCUpperClosureStyle.eSingleBreasted, ePMCUpperClosureStyle.eNoClosure
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                ' A front lining is listed only on this two-piece path; the
                                ' edged-only, band and on-fold paths never list one.
                                If udtStyle.Lining = ePMCLiningYesNo.eLiningYes Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                                End If
                        End Select
                End Select

                ' Each of the three princess variants adds side fronts, "Panel Styleline" adds
                ' side panels, and "Princess Panel" adds a center panel and a side front; any
                ' other dart text adds nothing.
                Select Case udtStyleText.FDarts
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                    Case Is = "Panel Styleline"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)

                    Case Is = "Princess Panel"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Panel: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                End Select

                ' Unlike the front, only eSingleBreasted folds the back, so eNoClosure gets "Cut
                ' 2". The lining test sits outside the closure Select, so any non-edged back
                ' neckline with lining gets a lining back whatever the closure.
                Select Case udtStyle.BNeckline
                    Case Is = ePMCNeckline.eEdgedOnly
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case Is = ePMCUpperClosureStyle.eSingleBreasted
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 2", sBodyText)
                        End Select

                        If udtStyle.Lining = ePMCLiningYesNo.eLiningYes Then
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                        End If
                End Select

                ' Back seaming follows the front rules but has no "Panel Styleline" case.
                Select Case udtStyleText.BDarts
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                    Case Is = "Princess Panel"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Center Panel: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                End Select

                ' Tail Coat always gets tails, while Peplum takes its piece from PeplumStyle. For
                ' "Circle", "Knife Pleats" or "Handkerchief" the text is built from the style name
                ' and reads "Peplum: Cut 2"; any other peplum style gets separate front and back
                ' pieces.
                Select Case udtStyleText.UStyle
                    Case Is = "Tail Coat"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Tails: Cut 2; Cut 2 lining", sBodyText)

                    Case Else

                        Select Case udtStyleText.PeplumStyle
                            Case Is = "Circle", "Knife Pleats", "Handkerchief"

                                AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.UStyle & ": Cut 2", sBodyText)

                            Case Else

                                AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Front: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Back: Cut 1 on fold", sBodyText)

                        End Select

                End Select

                ' Front and back belts are separate flags, so either, both or neither may be
                ' listed.
                If udtStyle.BeltedFront Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Front: Cut 2", sBodyText)
                End If
                If udtStyle.BeltedBack Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Back: Cut 1 on fold", sBodyText)
                End If

            ' Every other style uses the same neckline, closure, lining and dart rules as the
            ' peplum branch, without peplum, tails or belts.
            Case Else

                Select Case udtStyle.FNeckline
                    Case Is = ePMCNeckline.eEdgedOnly
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Case Is = ePMCNeckline.eBandOpeningStandBandBandFacing
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Is = ePMCUpperClosureStyle.eSingleBreasted, ePMCUpperClosureStyle.eNoClosure
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                If udtStyle.Lining = ePMCLiningYesNo.eLiningYes Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                                End If
                        End Select
                End Select

                Select Case udtStyleText.FDarts
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                    Case Is = "Panel Styleline"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)

                    Case Is = "Princess Panel"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Panel: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                End Select

                Select Case udtStyle.BNeckline
                    Case Is = ePMCNeckline.eEdgedOnly
                        ' Here an edged-only back neckline gives a single back piece.
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case Is = ePMCUpperClosureStyle.eSingleBreasted
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 2", sBodyText)
                        End Select

                        If udtStyle.Lining = ePMCLiningYesNo.eLiningYes Then
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                        End If
                End Select

                Select Case udtStyleText.BDarts
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                    Case Is = "Princess Panel"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Center Panel: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                End Select

        End Select

        ' This pass runs for every style after the body pieces; styles not listed add nothing.
        Select Case udtStyleText.UStyle
            Case Is = "Hoodie", "Hooded Wrap"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Hood: Cut 2", sBodyText)

            Case Is = "Cape"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Slit Facing: Cut 2", sBodyText)

            Case Is = "Shrug"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2, if desired", sBodyText)

        End Select

        ' Closes the jacket row, then each call below appends its own section in this fixed order,
        ' all reading the same module-level style records.
        EndBulletListRowHTML(sBodyText)
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub
    ''' <summary>
    ''' Leotards get closure-dependent front and back pieces, optional hot-pants lower pieces and a
    ''' skirt. Every other style gets two-piece front and back plus side pieces for princess seams.
    ''' Strap and tie extras follow, and the pants section is added only when bPants is set.
    ''' </summary>
    Friend Sub GetPMCJumpsuitsNumToCut(ByRef sBodyText As String)
        Dim sFrontSighline As String
        Dim sBackSighline As String
        ' bPants starts False and is set only in the Case Else near the end, so leotard styles
        ' never get the pants section.
        Dim bPants As Boolean

        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case Is = "Leotard", "Skirted Leotard"
                ' For leotards, only zipper and criss-cross closures split the front into two
                ' pieces; the back is two pieces for every closure.
                Select Case udtStyle.UClosure
                    Case Is = ePMCUpperClosureStyle.eZipperClosure, ePMCUpperClosureStyle.eCrossCrossClosure
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                ' Only the three princess variants add side pieces for jumpsuits; "Panel
                ' Styleline" and "Princess Panel" add nothing here, unlike jackets.
                sFrontSighline = udtStyleText.FDarts

                Select Case sFrontSighline
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                End Select

                sBackSighline = udtStyleText.BDarts

                Select Case sBackSighline
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                End Select

                ' Only eHotPants adds lower front and back pieces, and any other length adds none.
                ' The closure rule matches the upper front: zipper or criss-cross splits the lower
                ' front into two.
                Select Case udtStyle.ULength
                    Case eULength.eHotPants
                        Select Case udtStyle.UClosure
                            Case Is = ePMCUpperClosureStyle.eZipperClosure, ePMCUpperClosureStyle.eCrossCrossClosure
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1 on fold", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
                        End Select
                End Select

                ' The skirt for "Skirted Leotard" is added here, inside the leotard branch.
                If udtStyleText.UStyle = "Skirted Leotard" Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
                End If

            ' For non-leotard styles, fronts and backs are always two pieces each, with no
            ' closure, neckline or lining checks. Side pieces are listed right after the piece
            ' they belong to.
            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)

                sFrontSighline = udtStyleText.FDarts

                Select Case sFrontSighline
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)

                sBackSighline = udtStyleText.BDarts

                Select Case sBackSighline
                    Case Is = "Shoulder Princess", "Armscye Princess", "Neckline Princess"

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                End Select

        End Select

        ' These extras are keyed on style name and added after the body pieces, for leotards and
        ' other styles alike.
        Select Case udtStyleText.UStyle
            Case Is = "Sundress", "Overalls"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 4", sBodyText)

            Case Is = "Halter"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)

        End Select

        ' Decides whether a pants section follows; the empty leotard case keeps bPants False for
        ' both leotard styles.
        Select Case udtStyleText.UStyle
            Case Is = "Leotard", "Skirted Leotard"

            Case Is = "Skirted Letorad"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)

            Case Else
                ' Any nonzero ULength turns the pants section on. For example, ULength = 0 leaves
                ' bPants False, so only the upper row plus sleeves, collars, pockets and hemlines
                ' is produced.
                bPants = (udtStyle.ULength <> 0)

        End Select

        ' The upper row is closed before GetPMCJumpsuitPantsNumToCut opens its own row.
        EndBulletListRowHTML(sBodyText)
        If bPants Then GetPMCJumpsuitPantsNumToCut(sBodyText)
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub
    ''' <summary>
    ''' Lists pants pieces in a row of their own; GetPMCJumpsuitsNumToCut calls it only when bPants
    ''' is True, after closing the upper row.
    ''' </summary>
    Friend Sub GetPMCJumpsuitPantsNumToCut(ByRef sBodyText As String)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' "Princess" pants add a side front and a side back to the basic front and back pair; any
        ' other LStyle text gets just the pair.
        Select Case udtStyleText.LStyle
            Case Is = "Princess"

                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

            Case Else

                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Back: Cut 2", sBodyText)

        End Select

        ' The gusset does not depend on pants style and is listed last.
        If udtStyle.PantGusset Then
            AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Gusset: Cut 1", sBodyText)
        End If

        ' Closing the pants row here lets the sleeve section that the caller appends next start in
        ' a new row.
        EndBulletListRowHTML(sBodyText)

    End Sub

End Module
