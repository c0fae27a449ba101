' Builds the HTML cutting list for jackets and jumpsuits, naming each pattern piece and how many
' to cut, by appending bullet items to the sBodyText string passed ByRef. Each routine opens a row
' with CreateBulletListRowHTML, appends items through AppendBulletItemHTMLArrow with a colour from
' GetArrowColor, then closes the row with EndBulletListRowHTML. The pieces chosen depend on the
' shared udtStyleText fields (style names) and udtStyle fields (numeric codes and flags), which
' must be filled before these routines run. The jacket and jumpsuit routines then hand the same
' sBodyText to the sleeve, collar, pocket and hemline routines, and the jumpsuit routine first
' adds a separate pants row when a length is set.
Option Explicit On
Imports DorriVan.modHTML
Imports DorriVan.modStructures


Partial Module modGSPMBNumToCut

    ''' <summary>
    ''' Gets its list in two passes over UStyle. The first pass picks the body pieces: named styles
    ''' get fixed lists, and any other name falls to Case Else, where the pieces come from the
    ''' neckline, dart and closure codes. The second pass adds hood, slit facing or lining extras. A
    ''' style can match both passes, so "Hooded Wrap" yields Front 2, Back 1 on fold and Hood 2.
    ''' </summary>
    Friend Sub GetPMBJacketsNumToCut(ByRef sBodyText As String)

        ' add row
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' body
        Select Case udtStyleText.UStyle
            Case "Layered Cape"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 1: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 2: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 3: Cut 1 on fold in fashion fabric; cut 1 on fold in lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Bow: Cut 1 on fold in fashion fabric or complimentary ribbon", sBodyText)
            Case "Deco Cape"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 1: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 2: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Bow: Cut 1 on fold in fashion fabric or complimentary ribbon", sBodyText)
            Case "Pleated Capelet"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Capelet: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bands 1, 2, 3, 4, 5 and Neck: Cut 1 each on BIAS fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Bow: Cut 2 on fold in fashion fabric or cut from ribbon, if desired.", sBodyText)
            Case "Petal Capelet"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Capelet: Cut 4 layers on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Facing: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Binding: Cut 1 on bias in fashion fabric or complimentary trim", sBodyText)
            Case "Evening Cloak"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cloak Front/Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Binding: Cut 1 on bias in fashion fabric or complimentary trim", sBodyText)
            Case "Crossover Wrap"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Wrap Front: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Wrap Back: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Optional Collar: Cut 1 on fold in fashion fabric", sBodyText)
            ' Both wraps share the same body, and only "Hooded Wrap" gets a hood, which is added
            ' by the second Select below.
            Case "Scarf Wrap", "Hooded Wrap"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
            Case "Bolero"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 1 on fold", sBodyText)
            Case "Yoked Swing"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                ' Lining pieces are added only when Lining equals 2; any other Lining value,
                ' including 0, leaves the list without lining.
                If udtStyle.Lining = 2 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                End If
            Case "Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                If udtStyle.Lining = 2 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Side Panel: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                End If
            Case "Jeans"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Yoke: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)
            Case "Trench Coat"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                ' A BClosure from 1 to 5 gives a back in two halves. Any other value, including 0,
                ' cuts the back on the fold.
                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Epaulettes: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loops: Cut 2", sBodyText)
                ' A SleeveCuff of 0 adds sleeve straps, and any nonzero cuff value leaves them
                ' out. The lining check that follows is separate, so a coat can get straps,
                ' lining, both or neither.
                If udtStyle.SleeveCuff = 0 Then AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Straps: Cut 2", sBodyText)
                If udtStyle.Lining = 2 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                End If
            ' Peplum uses the same front, side front, back and side back logic as the generic Case
            ' Else below, then adds peplum and belt pieces on top of it.
            Case "Peplum"
                ' The front is decided in order: FNeckline first, then FDarts, then UClosure. For
                ' example, FNeckline 5, FDarts 0, UClosure 3 and Lining 2 give "Front: Cut 2" and
                ' "Lining Front: Cut 2". A lining front appears only on that last branch.
                Select Case udtStyle.FNeckline
                    Case 100 ' classic
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Case 19 ' special darts
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 100 ' darts
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0, 7 ' one button, snap closure
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                        If udtStyle.Lining = 2 Then
                                            AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                                        End If
                                End Select
                        End Select
                End Select
                ' This check is separate from the front choice above, so FNeckline 100 with FDarts
                ' 100 gives both "Front: Cut 1" and "Side Front: Cut 2".
                Select Case udtStyle.FDarts
                    Case 100 ' darts
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End Select
                ' A BNeckline of 100 always gives a two-piece back plus a knot and skips the
                ' BClosure test. A lining back is added only when the back is cut on the fold and
                ' Lining is 2.
                Select Case udtStyle.BNeckline
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Knot: Cut 2", sBodyText)
                    Case Else ' back may or may not have a center seam; just check for closure because back darts will be blind
                        Select Case udtStyle.BClosure
                            Case 1 To 5
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                                If udtStyle.Lining = 2 Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                                End If
                        End Select
                End Select
                Select Case udtStyle.BDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select
                ' Inside this Case the UStyle is always "Peplum", so the three single-layer styles
                ' produce the one item "Peplum: Cut 2". Every other PeplumStyle, including an
                ' empty one, gets separate front and back peplum pieces.
                Select Case udtStyleText.PeplumStyle ' single layer peplums versus double layer peplums always get cut as one layer even if the pattern named the same as the design piece
                    Case "Circle", "Knife Pleats", "Handkerchief"
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.UStyle & ": Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Back: Cut 1 on fold", sBodyText)
                End Select
                ' The two belt flags are tested independently, so a style can get a front belt, a
                ' back belt, both or neither.
                If udtStyle.BeltedFront Then AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Front: Cut 2", sBodyText)
                If udtStyle.BeltedBack Then AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Back: Cut 1 on fold", sBodyText)
            ' Any UStyle not named above, including "Cape", "Hoodie" and "Shrug", builds its body
            ' from the neckline, dart and closure codes. Those three names then get their extras
            ' from the second Select.
            Case Else
                ' front
                Select Case udtStyle.FNeckline
                    Case 100 ' classic
                        'classic suit or something similar, front is symmetrical
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Case 19 ' special darts
                        ' necklines such as wing tips, back taper or princess
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText) ' princess
                    Case Else
                        Select Case udtStyle.FDarts '  waistline front darts
                            Case 100 ' darts
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                            Case Else
                                ' A UClosure of 0 or 7 lets the front be cut as one piece on the
                                ' fold. Every other closure value needs two fronts, and only this
                                ' branch can add a lining front.
                                Select Case udtStyle.UClosure
                                    Case 0, 7 ' one button, snap closure
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        ' closures that require full width; therefore, sloper is a pattern piece not a center
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                        If udtStyle.Lining = 2 Then
                                            AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                                        End If
                                End Select
                        End Select
                End Select

                ' side front
                Select Case udtStyle.FDarts
                    Case 100 ' darts
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End Select

                ' back
                Select Case udtStyle.BNeckline
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Knot: Cut 2", sBodyText)
                    Case Else ' back may or may not have a center seam; just check for closure because back darts will be blind
                        ' BClosure values 1 through 5 split the back into two pieces. Any other
                        ' value, such as 0 or 6, cuts one back on the fold, and only then is the
                        ' lining back considered.
                        Select Case udtStyle.BClosure
                            Case 1 To 5
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                                If udtStyle.Lining = 2 Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                                End If
                        End Select
                End Select
                ' side back
                Select Case udtStyle.BDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select
        End Select

        ' hood, slit facing or lining
        Select Case udtStyleText.UStyle
            Case "Hoodie", "Hooded Wrap"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Hood: Cut 2", sBodyText)
            Case "Cape"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Slit Facing: Cut 2", sBodyText)
            Case "Shrug"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2, if desired", sBodyText)
        End Select
        ' The row is closed before the helper routines run, so sBodyText reaches them with this
        ' jacket row already complete.
        EndBulletListRowHTML(sBodyText)

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub

    ' this function gets the info for the jumpsuit upper body and, if there is a length, the pants
    Friend Sub GetPMBJumpsuitsNumToCut(ByRef sBodyText As String)

        ' add row
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' bodice and pants
        Select Case udtStyleText.UStyle
            ' A strapless style with classic neckline FNeckline 100 adds bra top and bottom pieces
            ' with their linings, 6 items. Any other neckline adds 2. With the 6 back and side
            ' items below and "Straps: Cut 4" from the second Select, the totals are 13 and 9.
            Case "Strapless"
                Select Case udtStyle.FNeckline
                    Case 100 ' classic
                        ' classic strapless has bra bottom and top on fabric and lining
                        'classic suit or something similar, front is symmetrical
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front:  Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Top: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Bottom: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Top Lining: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Bottom Lining: Cut 2", sBodyText)
                    Case Else ' includes necklines various degree of wings, straps and darts
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front:  Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2", sBodyText)
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Lining: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Lining: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back Lining: Cut 2", sBodyText)
            ' One Shoulder and Asian have fixed lists that ignore the dart and length codes, so
            ' they never get side or midriff pieces.
            Case "One Shoulder"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
            Case "Asian"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            ' Every other style, including "Sundress", "Strapped", "Overalls" and "Halter", always
            ' gets two fronts and two backs. Side front and side back pieces are added only for a
            ' dart code of 100, and midriff pieces for ULength 3.
            Case Else
                ' front
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                ' side front
                Select Case udtStyle.FDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End Select

                ' back
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                ' side back
                Select Case udtStyle.BDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select

                ' ULength 3 adds the midriff here. Because 3 is nonzero, the same value also
                ' triggers the pants row after this row closes.
                If udtStyle.ULength = 3 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Back: Cut 2", sBodyText)
                End If
        End Select

        ' straps or ties
        Select Case udtStyleText.UStyle
            ' Strapless matched the first Select as well, so it collects both its bodice pieces
            ' and the straps. Halter gets ties instead of straps.
            Case "Sundress", "Strapped", "Strapless", "Overalls"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 4", sBodyText)
            Case "Halter"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
        End Select
        ' The bodice row must be closed here, because the pants routine opens its own row with
        ' CreateBulletListRowHTML.
        EndBulletListRowHTML(sBodyText)

        ' A ULength of 0 means no pants, so no pants row is written. Any nonzero length, negative
        ' values included, adds the pants row before the sleeve, collar, pocket and hemline
        ' routines.
        If udtStyle.ULength <> 0 Then GetPMBJumpsuitPantsNumToCut(sBodyText)

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub

    ' this function gets the info for the jumpsuit pants
    Friend Sub GetPMBJumpsuitPantsNumToCut(ByRef sBodyText As String)

        ' add row
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Only an LStyle of exactly "Princess" adds side pieces, giving four pants items. Any
        ' other value, including an empty string, gives just front and back legs cut 2 each.
        Select Case udtStyleText.LStyle
            Case "Princess"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case Else
                ' 2 legs
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Back: Cut 2", sBodyText)
        End Select

        ' The gusset depends only on the PantGusset flag, whatever the LStyle, and is appended
        ' before the row is closed, so it stays inside the pants row.
        If udtStyle.PantGusset Then AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Gusset: Cut 1", sBodyText)

        ' This routine closes only its own row and does not call the sleeve or other helpers. The
        ' jumpsuit routine calls them after it returns.
        EndBulletListRowHTML(sBodyText)

    End Sub

End Module
