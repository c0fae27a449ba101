' Builds the cut-count section for pants in the pattern instructions. It opens a bullet-list row,
' appends one arrow bullet per pattern piece naming how many to cut, and closes the row. It then
' adds the pocket and hemline sections. Pieces are chosen from shared style state: the style name
' and dart text in udtStyleText, and the dart, closure, waist and flag fields in udtStyle, all of
' which must be set before the call. Output accumulates in the caller's string in branch order:
' body pieces, skort panel, fly, waist pieces, side-zipper gusset, then crotch gusset.
Partial Friend Module modGSPMBNumToCut

    ''' <summary>
    ''' Appends to sBodyText rather than replacing it. GetArrowColor is called afresh for each
    ''' bullet, so its value at that moment colours that item. For example, "Classic Jeans" with a
    ''' waistband, belt loops, a fly closure and no other flags yields Front 2, Back 2, Back Yoke 2,
    ''' Fly, Waistband 1, Belt Loops, in that order.
    ''' </summary>
    Friend Sub GetPMBPantsNumToCut(ByRef sBodyText As String)

        ' The row is opened before any bullet and closed by EndBulletListRowHTML below, so every
        ' piece bullet lands inside this one row.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Body pieces are chosen by the style's display text, so the strings must match these
        ' labels exactly. Any name not listed, including "Wrap Pants", takes the Case Else
        ' default.
        Select Case udtStyleText.LStyle
            Case "Dojo Pants"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Gusset: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Leg Gusset: Cut 1", sBodyText)
            Case "Stretch Yoke"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 1 on fold: in stretch fabric such as rib knit", sBodyText)
            Case "Princess with Inset Panel"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Inset Panel: Cut 1 on fold", sBodyText)
            Case "Sailor"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                ' Sailor back pieces depend on the dart text; a value other than "Darts" or
                ' "Princess" adds no back piece at all.
                Select Case udtStyleText.LDarts
                    Case "Darts"
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    Case "Princess"
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                End Select
            Case "Wrap Over"
                AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1 with pattern face up and right side of fabric face up", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1 with pattern face up and right side of fabric face up", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
            ' Both no-sideseam styles share a single combined front/back piece.
            Case "No Sideseam", "No Ss Boyfriend"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2", sBodyText)
            Case "Convertible"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 2", sBodyText)
            Case "Contoured"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
            Case "Side Panel"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
            Case "Classic Jeans"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back Yoke: Cut 2", sBodyText)
            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                ' This check reads the dart enumeration in udtStyle, not the text in udtStyleText.
                ' Side front and side back are added only when it equals eNA.
                If udtStyle.LDarts = modEnumerations.Darts.eNA Then
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                End If
        End Select
        ' The pieces from here on are added after the body pieces, whichever style branch ran
        ' above.
        If udtStyle.SkortPanel Then
            AppendBulletItemHTMLArrow(GetArrowColor, "Skort Panel: Cut 1", sBodyText)
        End If
        ' Only a fly closure adds a piece here; other closures add nothing at this point, and a
        ' side zipper is handled after the waist pieces.
        Select Case udtStyle.LClosure
            Case modEnumerations.PMTClosure.eFly
                AppendBulletItemHTMLArrow(GetArrowColor, "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining", sBodyText)
            Case Else

        End Select
        ' Waist pieces depend on the waist treatment, and within several treatments the style name
        ' again picks a variant.
        Select Case udtStyle.LWaist
            ' No waistband and ribbon casing produce the same single entry.
            Case PMTWaist.eNoWaistband, PMTWaist.eRibbonCasing
                AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
            Case PMTWaist.eWBand
                Select Case udtStyleText.LStyle
                    ' Wrap Pants with a waistband gets only the ties: no waistband piece and no
                    ' belt loops.
                    Case "Wrap Pants"
                        AppendBulletItemHTMLArrow(GetArrowColor, "Waist Tie: Cut 4", sBodyText)
                    Case "Sailor"
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        ' With a zipper the back waistband is cut as two pieces; any other closure
                        ' cuts it as one piece on the fold.
                        Select Case udtStyle.LClosure
                            Case modEnumerations.PMTClosure.eZipper
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        ' Belt loops are listed only here and under the contoured and pant-faced
                        ' treatments, and one cut piece makes all seven loops.
                        If udtStyle.BeltLoops Then
                            AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                        End If
                End Select
            ' The comfort waist uses facings instead of waistband pieces; Sailor adds a side front
            ' facing between front and back.
            Case PMTWaist.eComfort
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
            ' The curved front waistband has no interfacing, while the back takes one interfacing
            ' piece.
            Case PMTWaist.eCurved
                AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)
            Case PMTWaist.eElasticWBand
                ' The elastic waistband repeats the Sailor pieces of the plain waistband. Other
                ' styles get separate front and back waistbands, with interfacing only on the
                ' front.
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        Select Case udtStyle.LClosure
                            Case modEnumerations.PMTClosure.eZipper
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2", sBodyText)
                End Select
            Case PMTWaist.eShorterBack
                AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case PMTWaist.eContoured
                AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                If udtStyle.BeltLoops Then
                    AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                End If
            Case PMTWaist.ePantFaced
                AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                If udtStyle.BeltLoops Then
                    AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                End If
            ' These treatments, and any waist value not listed, add no waist piece.
            Case PMTWaist.eShirred
            Case PMTWaist.eHook
            Case PMTWaist.ePlain
            Case Else
        End Select

        ' A side zipper adds a sideseam gusset. PantGusset adds a crotch gusset independently, so
        ' both can appear.
        If udtStyle.LClosure = PMTClosure.eSideZipper Then
            AppendBulletItemHTMLArrow(GetArrowColor, "Sideseam Gusset: Cut 1", sBodyText)
        End If
        If udtStyle.PantGusset Then
            AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Gusset: Cut 1", sBodyText)
        End If
        ' The list row is closed before the pocket and hemline sections, so those are appended as
        ' separate blocks after it.
        EndBulletListRowHTML(sBodyText)

        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub
End Module
