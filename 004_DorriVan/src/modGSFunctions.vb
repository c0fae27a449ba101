''' <summary>
''' Turns the current garment's selections, read from the shared globals udtStyle, udtStyleText,
''' udtSetting, giGarmentType and gbSmallPatterns, into the short keys and abbreviations that
''' grade-sheet lookups use. Most keys come either from fixed strings picked by Select Case cascades
''' or from a display text with its spaces removed through Replace. Several functions also write
''' shared flags such as gbGSIsSeamHem, gbGSBCenterSeam, gbGSFCenterSeam, gbGSStitchFFacingHem,
''' gbGSStitchBFacingHem, gbGSWaistSeam, gbShirtSleeve and udtStyle.CollarStyle, so call order
''' matters: GetGSBHemShape reads gbGSIsSeamHem, which GetGSFHemShape and GetGSFrontClosureAbbr set.
''' The Subs return their keys through ByRef parameters and may leave some of them unchanged.
''' </summary>
Module modGSFunctions

    ''' <summary>
    ''' Lower-garment types 6, 8 and gtPMB06 use the lower style text. Type 12, or an upper style of
    ''' "Leotard", joins the upper and bodice texts with one space, so "Leotard" with bodice "Tank"
    ''' gives "Leotard Tank". Every other case returns the upper style text as it is.
    ''' </summary>
    Friend Function GetGSStyleName() As String

        Select Case giGarmentType

            Case 6, 8, gtPMB06

                Return udtStyleText.LStyle

            Case Else

                If giGarmentType = 12 Or udtStyleText.UStyle = "Leotard" Then

                    Return udtStyleText.UStyle & " " & udtStyleText.BodiceStyle

                Else

                    Return udtStyleText.UStyle

                End If

        End Select

    End Function

    ''' <summary>
    ''' Decides whether the shirt-sleeve grading applies. The answer depends on the sleeve style,
    ''' then on gbSmallPatterns, the garment type and the style text. Along the way it may set
    ''' modGlobals.gbShirtSleeve, which other code reads.
    ''' </summary>
    Friend Function GetGSShirtSleeve() As Boolean

        Select Case udtStyle.SleeveStyle
            ' Case 0 also catches a garment with no sleeve chosen. Any match here returns False
            ' before gbSmallPatterns or the garment type is looked at.
            Case 0,
                    eSleeveStyle.SS01,
                    eSleeveStyle.SS06,
                    eSleeveStyle.SS07,
                    eSleeveStyle.SS08,
                    eSleeveStyle.SS09,
                    eSleeveStyle.SS10,
                    eSleeveStyle.SS12,
                    eSleeveStyle.SS13,
                    eSleeveStyle.SS15,
                    eSleeveStyle.SS16,
                    eSleeveStyle.SS17,
                    eSleeveStyle.SS100
                Return False
        End Select

        ' Small patterns count as shirt sleeves for every sleeve style that got past the first
        ' Select.
        If gbSmallPatterns Then

            Return True

        ElseIf (giGarmentType = 100) Then

            Return True

            ' Sleeve side vents
        ElseIf (giGarmentType = 100) Then

            Return True

        ElseIf udtStyleText.UStyle = "Side Placket" And udtStyle.SleeveStyle > 0 Then

            Return True

        Else

            ' The flag is only ever set to True in this method, never cleared. If it is already
            ' True from an earlier garment, it stays True.
            If (udtStyle.LappedShoulder = True) Then

                modGlobals.gbShirtSleeve = True

            End If

            ' "Skirted Leotard" returns False even when the lapped-shoulder test just set
            ' gbShirtSleeve, so the global and the return value can differ.
            If udtStyleText.UStyle = "Skirted Leotard" Then

                Return False

            ElseIf udtSetting.StretchType > 0 Then

                modGlobals.gbShirtSleeve = True

            End If

            ' A SS11 sleeve or a tee armhole answers True directly and does not use gbShirtSleeve.
            If udtStyle.SleeveStyle = eSleeveStyle.SS11 Then

                Return True

            ElseIf udtStyle.ArmholeType = eArmholeType.ArmholeTee Then

                Return True

            Else

                ' Sleeve styles in neither this list nor the first one reach End Function without
                ' a Return. A Boolean function then gives its default, False.
                Select Case udtStyle.SleeveStyle

                    Case eSleeveStyle.SS02, eSleeveStyle.SS03, eSleeveStyle.SS04,
                            eSleeveStyle.SS05, eSleeveStyle.SS06, eSleeveStyle.SS08,
                            eSleeveStyle.SS14, eSleeveStyle.SS17, eSleeveStyle.SS18, eSleeveStyle.SS100

                        ' The current flag goes to SetShirtSleeve, and the result is read back
                        ' from the global after that call, not from a local copy.
                        Call SetShirtSleeve(modGlobals.gbShirtSleeve)

                        Return modGlobals.gbShirtSleeve

                End Select

            End If

        End If


    End Function

    ''' <summary>
    ''' Picks the sleeve drafting family. The loose-fitting upper styles win over the armhole, so a
    ''' "Hoodie" with a tee armhole still gets "Oversized". Otherwise the armhole type alone chooses
    ''' between "Tee" and "SetIn".
    ''' </summary>
    Friend Function GetGSShirtSleeveStyle() As String

        Select Case udtStyleText.UStyle

            Case "Caftan", "Hoodie", "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"

                Return "Oversized"

        End Select

        If (udtStyle.ArmholeType = eArmholeType.ArmholeTee) Then

            Return "Tee"

        Else

            Return "SetIn"

        End If

    End Function

    ''' <summary>
    ''' Types 5 and 11 are handled fully by the inner Selects, which return on every branch, so the
    ''' generic style list below runs only for other garment types. For example, "Caftan" gives
    ''' "Oversized" for type 5 but "Caftan" for type 3.
    ''' </summary>
    Friend Function GetGSStyleForShirtSleeve() As String

        Select Case giGarmentType

            Case 5

                Select Case udtStyleText.UStyle

                    Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt", "Caftan"

                        Return "Oversized"

                    Case "Leotard"

                        Return "Leotard"

                    Case Else

                        Return "Classic"

                End Select

            ' For type 11, "Bodysuit" and unlisted styles both give "Classic", and "Caftan" falls
            ' into that default.
            Case 11

                Select Case udtStyleText.UStyle

                    Case "Leotard"

                        Return "Leotard"

                    Case "Bodysuit"

                        Return "Classic"

                    Case "Hoodie"
                        ' graded as oversized
                        Return "Oversized"

                    Case Else

                        Return "Classic"

                End Select

        End Select


        ' "Jeans" keeps its own key only outside types 5 and 11. Inside them it would have become
        ' "Classic".
        Select Case udtStyleText.UStyle

            Case "Hoodie", "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"

                Return "Oversized"

            Case "Caftan"

                Return "Caftan"

            Case "Jeans"

                Return "Jeans"

            Case Else

                Return "Classic"

        End Select

    End Function

    ''' <summary>
    ''' Returns the front hem key and sets gbGSIsSeamHem, which GetGSBHemShape then reads, so this
    ''' has to run first. GetGSFrontClosureAbbr also writes that flag, so whichever runs last
    ''' decides its value.
    ''' </summary>
    Friend Function GetGSFHemShape() As String

        Select Case giGarmentType

            ' Jumpsuit types 5 and 14 always mark the hem as a seam and ignore HemShape. Only the
            ' listed front closures get "Seam"; the rest get an empty key.
            Case 5, 14

                gbGSIsSeamHem = True

                Select Case udtStyle.UClosure
                    Case eULClosure.CL01, eULClosure.CL02, eULClosure.CL10, eULClosure.CL12,
                                eULClosure.CL14, eULClosure.CL16, eULClosure.CL100

                        Return "Seam"

                    Case Else

                        Return System.String.Empty

                End Select

        End Select

        Select Case udtStyle.UClosure
            Case eULClosure.CL01, eULClosure.CL02, eULClosure.CL10, eULClosure.CL12,
                            eULClosure.CL14, eULClosure.CL16, eULClosure.CL100

                ' HemShape 1 is the only case that clears the seam flag. Shapes 3, 4 and 5 have
                ' named shapes, and every other value becomes "Seam".
                Select Case udtStyle.HemShape

                    Case 1

                        gbGSIsSeamHem = False

                        Return "Hem"

                    Case 3

                        gbGSIsSeamHem = True

                        Return "Weskit"

                    Case 4

                        gbGSIsSeamHem = True

                        Return "Round"

                    Case 5

                        gbGSIsSeamHem = True

                        Return "RoundSide"

                    Case Else

                        gbGSIsSeamHem = True

                        Return "Seam"

                End Select


            ' A front closure outside the list gives no front hem key, but it still leaves the hem
            ' marked as a seam.
            Case Else

                gbGSIsSeamHem = True

                Return System.String.Empty

        End Select

    End Function

    ''' <summary>
    ''' Back hem key. For types 5 and 14 it depends only on the back closure list, which there
    ''' leaves out LoCL04. For other types LoCL04 is in the list.
    ''' </summary>
    Friend Function GetGSBHemShape() As String

        Select Case giGarmentType

            Case 5, 14

                Select Case udtStyle.BClosure
                    Case eLowClosure.LoCL03, eLowClosure.LoCL06,
                                eLowClosure.LoCL07, eLowClosure.LoCL100

                        Return "Seam"

                    Case Else

                        Return System.String.Empty

                End Select

        End Select

        Select Case udtStyle.BClosure
            Case eLowClosure.LoCL03, eLowClosure.LoCL04, eLowClosure.LoCL06,
                            eLowClosure.LoCL07, eLowClosure.LoCL100

                Select Case udtStyle.HemShape

                    ' Shape 1 follows the front result. With UClosure CL01, GetGSFHemShape returns
                    ' "Hem" and clears the flag, so the back is "Hem". With an unlisted front
                    ' closure the flag stays True, so the back is "Seam".
                    Case 1

                        If gbGSIsSeamHem = False Then

                            Return "Hem"

                        Else

                            Return "Seam"

                        End If

                    ' Shapes 3 and 4 give a plain "Hem" on the back while the front got "Weskit"
                    ' or "Round". Shape 5 ("RoundSide" on the front) falls to "Seam" here.
                    Case 3

                        Return "Hem"

                    Case 4

                        Return "Hem"

                    Case Else

                        Return "Seam"

                End Select

            Case Else

                Return System.String.Empty

        End Select

    End Function

    ''' <summary>
    ''' Front neckline key. A display text of "Round" is checked first and overrides both the enum
    ''' and the garment type. Type 11 then looks at the bodice; after that the neckline enum
    ''' decides, and the upper style text decides last.
    ''' </summary>
    Friend Function GetGSFNeckAbbr() As String

        If udtStyleText.FNeckline = "Round" Then

            Return "Jewel"

        End If

        Select Case giGarmentType

            Case 11

                Select Case udtStyleText.UStyle

                    Case "Classic", "Leotard", "Bodysuit"
                        ' these are the neckline names, not the style line
                        Select Case udtStyleText.BodiceStyle

                            ' Halter bodices are keyed as a vee. Strapless-type bodices have no
                            ' front neckline key.
                            Case "Halter"

                                Return "StraightVee"

                            Case "Bandeau", "Spaghetti Strap"

                                Return String.Empty

                            ' A bodice outside these lists leaves the nested Selects without
                            ' returning, so control goes on to the neckline enum Select below.
                            Case "Classic", "Raglan", "Tank"

                                Return Replace(udtStyleText.FNeckline, " ", System.String.Empty)

                            Case Else

                        End Select

                End Select


        End Select

        Select Case udtStyle.FNeckline
            Case eNecklineStyle.NK05, eNecklineStyle.NK06

                Return "StraightVee"

            Case eNecklineStyle.NK02, eNecklineStyle.NK08

                Return "JeweledVee"

            Case eNecklineStyle.NK03, eNecklineStyle.NK16, eNecklineStyle.NK100

                Return "Jewel"

            ' A lapel neckline becomes "Revere" only when the collar is CN19.
            Case eNecklineStyle.NK10 ' Lapel

                If (udtStyle.CollarStyle = eCollarStyle.CN19) Then

                    Return "Revere"
                Else

                    Return "Lapel"

                End If

            ' Neckline enums not listed above are keyed by the upper style, for styles whose
            ' neckline shape is fixed.
            Case Else

                Select Case udtStyleText.UStyle

                    Case "Bib Top"

                        Return String.Empty

                    Case "Body Shaper", "Teddy"

                        ' Body shapers and teddies use the style line text rather than the
                        ' neckline text, with spaces removed.
                        Return Replace(udtStyleText.Styleline, " ", System.String.Empty)

                    Case "Halter", "Sari Blouse Halter"

                        Return "StraightVee"

                    Case "Sundress", "Sari Blouse Sundress"

                        If udtStyle.FNeckline = eNecklineStyle.NK05 Then

                            Return "StraightVee"

                        Else

                            Return "Straight"

                        End If

                    Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"

                        Return "OneShoulder"

                    Case "Sari Blouse Off Shoulder"

                        Return Replace(udtStyleText.FNeckline, " ", System.String.Empty)

                    Case "Ballet"

                        Return String.Empty

                    Case "Strapless", "Bandeau"

                        Return "Straight"

                    Case "Strapped"

                        Return "Scoop"

                    Case "Wrap Dress"

                        Return "Surplice"

                    Case "Robe"

                        Return "Plunge"

                    Case Else


                        Return Replace(udtStyleText.FNeckline, " ", System.String.Empty)

                End Select

        End Select

    End Function

    ''' <summary>
    ''' A narrower variant of GetGSFNeckAbbr. It has no garment-type branch and does not map NK05
    ''' and NK06 to "StraightVee"; those fall through to the neckline text. The only style override
    ''' is "Wrap Dress".
    ''' </summary>
    Friend Function GetGSFNeckINTAbbr() As String

        If udtStyleText.FNeckline = "Round" Then

            Return "Jewel"

        End If

        Select Case udtStyle.FNeckline

            Case eNecklineStyle.NK02, eNecklineStyle.NK08
                Return "JeweledVee"

            Case eNecklineStyle.NK03, eNecklineStyle.NK16, eNecklineStyle.NK100
                Return "Jewel"

            Case eNecklineStyle.NK10 ' Lapel

                If (udtStyle.CollarStyle = eCollarStyle.CN19) Then

                    Return "Revere"
                Else

                    Return "Lapel"

                End If

            Case Else

                Select Case udtStyleText.UStyle

                    Case "Wrap Dress"
                        Return "Surplice"

                    Case Else


                        Return Replace(udtStyleText.FNeckline, " ", System.String.Empty)

                End Select

        End Select

    End Function

    ''' <summary>
    ''' Back neckline key. "Round" text first, then "Strapless" style, then three enum cases.
    ''' Everything else is the back neckline text with spaces removed.
    ''' </summary>
    Friend Function GetGSBNeckINTAbbr() As String


        If udtStyleText.BNeckline = "Round" Then

            Return "Jewel"

        End If

        Select Case udtStyleText.UStyle

            Case "Strapless"

                Return "Straight"

        End Select


        Select Case udtStyle.BNeckline
            Case eNecklineStyle.NK01, eNecklineStyle.NK07
                Return "Jewel"

            Case eNecklineStyle.NK06
                Return "Boat"

            Case eNecklineStyle.NK100
                Return "BuiltUp"

            Case Else

                Return Replace(udtStyleText.BNeckline, " ", System.String.Empty)

        End Select

    End Function


    ''' <summary>
    ''' Like GetGSBNeckINTAbbr, but more styles override the enum, and NK03 and NK04 are keyed as
    ''' "StraightVee". Halter, strapless and sundress backs all map to "Straight".
    ''' </summary>
    Friend Function GetGSBNeckAbbr() As String

        If udtStyleText.BNeckline = "Round" Then

            Return "Jewel"

        End If

        Select Case udtStyleText.UStyle

            Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"

                Return "OneShoulder"

            Case "Halter", "Strapless", "Sundress"

                Return "Straight"

        End Select


        Select Case udtStyle.BNeckline
            Case eNecklineStyle.NK01, eNecklineStyle.NK07
                Return "Jewel"

            Case eNecklineStyle.NK06
                Return "Boat"

            Case eNecklineStyle.NK100
                Return "BuiltUp"

            Case eNecklineStyle.NK03, eNecklineStyle.NK04

                Return "StraightVee"

            ' NK02 and NK05 have an empty case, so they reach the final Return and use the
            ' stripped text, as any unlisted value does.
            Case eNecklineStyle.NK02, eNecklineStyle.NK05

        End Select

        Return Replace(udtStyleText.BNeckline, " ", System.String.Empty)

    End Function

    ''' <summary>
    ''' Front closure abbreviation. With small patterns the raw numeric UClosure is used, and for
    ''' type 5 it also marks which center seam exists. Otherwise the shared facing and seam-hem
    ''' flags are updated before the abbreviation is chosen, so calling this changes state that
    ''' later grade-sheet steps read.
    ''' </summary>
    Friend Function GetGSFrontClosureAbbr() As String

        Dim sFClosure As String = String.Empty

        If gbSmallPatterns Then

            Select Case udtStyle.UClosure

                ' For a type 5 small pattern, a buttoned or zipped front (1, 2, 3) marks a back
                ' center seam. Every other value marks a front center seam instead.
                Case 1, 2

                    If giGarmentType = 5 Then gbGSBCenterSeam = True
                    sFClosure = "SNG"

                Case 3

                    If giGarmentType = 5 Then gbGSBCenterSeam = True
                    sFClosure = "ZIP"

                Case Else  ' 4, 6 BP, NC

                    If giGarmentType = 5 Then gbGSFCenterSeam = True
                    sFClosure = "NC"

            End Select

        Else

            ' A leotard only distinguishes a CL03 zipper from no closure, and it touches none of
            ' the shared flags.
            If udtStyleText.UStyle = "Leotard" Then
                If udtStyle.UClosure = eULClosure.CL03 Then
                    sFClosure = "ZIP"
                Else
                    sFClosure = "NC"
                End If
            Else

                ' Only sets the front facing-hem flag to True. Other closures leave it at whatever
                ' value it already had.
                Select Case udtStyle.UClosure
                    Case eULClosure.CL01, eULClosure.CL02, eULClosure.CL10, eULClosure.CL12,
                                    eULClosure.CL14, eULClosure.CL100

                        gbGSStitchFFacingHem = True

                End Select

                Select Case udtStyle.BClosure
                    Case eLowClosure.LoCL01 ' Zipper

                        gbGSStitchBFacingHem = False

                    Case eLowClosure.LoCL03 ' Button and Loop

                        gbGSStitchBFacingHem = True

                End Select

                ' This runs after the closure flags above, so type 5 and the "Peplum", "Tail Coat"
                ' and "Jeans" styles always end with the seam hem on and both facing hems off,
                ' whatever the closures set.
                Select Case giGarmentType

                    Case 5

                        gbGSIsSeamHem = True

                        gbGSStitchFFacingHem = False

                        gbGSStitchBFacingHem = False

                    Case Else

                        Select Case udtStyleText.UStyle
                            Case "Peplum", "Tail Coat", "Jeans"

                                gbGSIsSeamHem = True

                                gbGSStitchFFacingHem = False

                                gbGSStitchBFacingHem = False

                        End Select
                End Select

                ' Most closures return here. CL06, CL08, CL09, CL11, CL13, CL15 and unlisted
                ' values fall through to the neckline check below, after the flags above have
                ' already been set.
                Select Case udtStyle.UClosure
                    Case eULClosure.CL01, eULClosure.CL02, eULClosure.CL05, eULClosure.CL10,
                            eULClosure.CL12, eULClosure.CL14, eULClosure.CL16, eULClosure.CL100

                        Return "SNG"

                    Case eULClosure.CL04

                        ' CL04 counts as single-breasted for type 5 and for "Bodysuit", and as
                        ' "BP" for everything else.
                        If giGarmentType = 5 _
                            Or udtStyleText.UStyle = "Bodysuit" Then

                            Return "SNG"

                        Else

                            Return "BP"

                        End If

                    Case eULClosure.CL03

                        Return "ZIP"

                    Case eULClosure.CL00, eULClosure.CL07
                        ' Marked Dot Zipper on Swing has front and back zippers UClosure = 0
                        ' Marked Dot Zipper on Foundations has only Centerback zipper UClosure = 7
                        ' Marked Dot Zipper should have Blousing facing with zipper abbreviation on left of shirt.

                        Select Case udtStyleText.UStyle
                            Case "Criss Cross", "Halter", "Jumper", "Off Shoulder", "One Shoulder", "Strapped", "Strapless", "Sundress", "Tie Top", "Kaftan One Shoulder", "Sari Blouse One Shoulder"

                                ' For these strap and shoulder styles, only the CL07 side zipper
                                ' gives "SIDE". CL00 gives no closure.
                                If udtStyle.UClosure = eULClosure.CL07 Then
                                    Return "SIDE"
                                Else
                                    Return "NC"
                                End If

                            Case Else


                                ' For other styles, the shared gbComboFacing flag chooses between
                                ' "SIDE" and "NC", for both CL00 and CL07.
                                If gbComboFacing = True Then

                                    Return "SIDE"

                                Else

                                    Return "NC"

                                End If

                        End Select

                    Case eULClosure.CL06, eULClosure.CL08, eULClosure.CL09,
                            eULClosure.CL11, eULClosure.CL13, eULClosure.CL15

                End Select

                ' Only closures that did not return above get here. An NK100 front neckline gives
                ' "ZIP", and anything else gives an empty abbreviation.
                Select Case udtStyle.FNeckline

                    Case eNecklineStyle.NK100

                        sFClosure = "ZIP"


                    Case Else

                        sFClosure = String.Empty

                End Select

            End If

        End If

        Return sFClosure

    End Function

    ''' <summary>
    ''' Back closure abbreviation. In small-pattern mode it reads the upper closure enum and sets a
    ''' center-seam flag for every garment type. In the normal mode it reads the back closure, with
    ''' special handling for "Leotard" and "Bodysuit".
    ''' </summary>
    Friend Function GetGSBackClosureAbbr() As String

        Dim sBClosure As String = String.Empty


        If gbSmallPatterns Then

            ' CL100 and CL06 mark a front center seam and give "SNG" or "ZIP". Any other value
            ' marks a back center seam with no closure.
            Select Case udtStyle.UClosure

                Case eULClosure.CL100

                    gbGSFCenterSeam = True
                    sBClosure = "SNG"

                Case eULClosure.CL06

                    gbGSFCenterSeam = True
                    sBClosure = "ZIP"

                Case Else

                    gbGSBCenterSeam = True
                    sBClosure = "NC"

            End Select

        Else

            If udtStyleText.UStyle = "Leotard" Then
                If udtStyle.BClosure = eLowClosure.LoCL01 Then
                    sBClosure = "ZIP"
                Else
                    sBClosure = "NC"
                End If

            ElseIf udtStyleText.UStyle = "Bodysuit" Then

                ' A bodysuit always gets a back center seam, whatever its back closure.
                gbGSBCenterSeam = True
                Select Case udtStyle.BClosure

                    Case eLowClosure.LoCL05

                        sBClosure = "BO"

                    Case eLowClosure.LoCL02  ' Gussets

                        sBClosure = "GUS"

                    Case eLowClosure.LoCL01

                        sBClosure = "ZIP"

                    Case Else

                        gbGSBCenterSeam = True
                        sBClosure = "NC"

                End Select

            Else

                Select Case udtStyle.BClosure

                    Case eLowClosure.LoCL00

                        sBClosure = "NC"

                    ' LoCL03, LoCL07 and LoCL06 all give "SNG" here, while
                    ' GetGSCenterBackClosureAbbr gives them "SNG", "LAC" and "HKS".
                    Case eLowClosure.LoCL03 ' Button and Loop

                        ' button and loop back closure, because grading shows a binding
                        sBClosure = "SNG"

                    Case eLowClosure.LoCL01 ' Zipper

                        sBClosure = "ZIP"

                    Case eLowClosure.LoCL02 ' Gussets

                        sBClosure = "GUS"

                    Case eLowClosure.LoCL04 ' Open Box Pleat

                        sBClosure = "OVL"

                    Case eLowClosure.LoCL07
                        ' Lacing

                        sBClosure = "SNG"

                    Case eLowClosure.LoCL06

                        sBClosure = "SNG"

                    Case eLowClosure.LoCL05

                        ' LoCL05 gives "GUS" only for type 14. Otherwise the result stays the
                        ' empty string it started as.
                        If giGarmentType = 14 Then

                            sBClosure = "GUS"

                        Else

                            ' On grade sheets, remapping of udtStyle.BClosure and udtStyleText.BClosure must be used in NCNO
                        End If


                    Case Else

                        ' Unlisted back closures depend on the back neckline: NK100 gives "NC",
                        ' and everything else gives an empty result.
                        Select Case udtStyle.BNeckline

                            Case eNecklineStyle.NK100

                                sBClosure = "NC"

                            Case Else

                                sBClosure = String.Empty

                        End Select

                End Select

            End If

        End If

        Return sBClosure

    End Function

    ''' <summary>
    ''' Like the non-Leotard path of GetGSFrontClosureAbbr, but it sets no shared flags and ignores
    ''' gbComboFacing. So CL00 and CL07 give "NC" for every style outside the strap list, and CL07
    ''' gives "SIDE" only for styles in that list.
    ''' </summary>
    Friend Function GetGSCenterFrontClosureAbbr() As String

        Dim sFClosure As String = String.Empty

        'Center Back Closure for front shirt

        If gbSmallPatterns Then

            ' Small patterns key on the raw numeric closure: 1 or 2 is single-breasted, 3 is a
            ' zipper, and anything else has no closure.
            Select Case udtStyle.UClosure
                Case 1, 2

                    sFClosure = "SNG"

                Case 3

                    sFClosure = "ZIP"

                Case Else  ' 4, 6 NC

                    sFClosure = "NC"

            End Select

        Else

            Select Case udtStyle.UClosure
                Case eULClosure.CL01, eULClosure.CL02, eULClosure.CL05, eULClosure.CL10,
                                eULClosure.CL12, eULClosure.CL14, eULClosure.CL16, eULClosure.CL100

                    Return "SNG"

                Case eULClosure.CL04

                    If giGarmentType = 5 _
                                Or udtStyleText.UStyle = "Bodysuit" Then

                        Return "SNG"

                    Else

                        Return "BP"

                    End If

                Case eULClosure.CL03

                    Return "ZIP"

                Case eULClosure.CL00, eULClosure.CL07

                    Select Case udtStyleText.UStyle

                        Case "Criss Cross", "Halter", "Jumper", "Off Shoulder", "One Shoulder", "Strapped", "Strapless", "Sundress", "Tie Top"

                            If udtStyle.UClosure = eULClosure.CL07 Then
                                Return "SIDE"
                            Else
                                Return "NC"
                            End If

                        Case Else

                            Return "NC"

                    End Select

                ' These closures and any unlisted value return no abbreviation of their own. They
                ' fall to the neckline test, where only NK100 gives "ZIP".
                Case eULClosure.CL06, eULClosure.CL08, eULClosure.CL09,
                        eULClosure.CL11, eULClosure.CL13, eULClosure.CL15

            End Select

            Select Case udtStyle.FNeckline

                Case eNecklineStyle.NK100

                    sFClosure = "ZIP"

                Case Else

                    sFClosure = String.Empty

            End Select

        End If

        Return sFClosure

    End Function


    ''' <summary>
    ''' Center back closure. Small patterns reuse the numeric upper closure with the same mapping as
    ''' the center front. Otherwise each back closure enum has its own abbreviation, and no shared
    ''' flag is changed.
    ''' </summary>
    Friend Function GetGSCenterBackClosureAbbr() As String

        Dim sBClosure As String = String.Empty

        If gbSmallPatterns Then

            Select Case udtStyle.UClosure
                Case 1, 2

                    sBClosure = "SNG"

                Case 3

                    sBClosure = "ZIP"

                Case Else

                    sBClosure = "NC"

            End Select

        Else

            Select Case udtStyle.BClosure

                Case eLowClosure.LoCL00

                    sBClosure = "NC"

                Case eLowClosure.LoCL03 ' Button and Loop

                    sBClosure = "SNG"

                Case eLowClosure.LoCL01 ' Zipper

                    sBClosure = "ZIP"

                Case eLowClosure.LoCL02 ' Gussets

                    sBClosure = "GUS"

                Case eLowClosure.LoCL04 ' Open Box Pleat

                    sBClosure = "OVL"

                Case eLowClosure.LoCL07

                    sBClosure = "LAC"

                Case eLowClosure.LoCL06

                    sBClosure = "HKS"


                ' LoCL05 gives "GUS" only for type 14. Other types keep the empty string from the
                ' declaration.
                Case eLowClosure.LoCL05

                    If giGarmentType = 14 Then

                        sBClosure = "GUS"

                    End If

                Case Else

                    Select Case udtStyle.BNeckline

                        Case eNecklineStyle.NK100

                            sBClosure = "NC"

                        Case Else

                            sBClosure = String.Empty

                    End Select

            End Select

        End If

        Return sBClosure

    End Function

    ''' <summary>
    ''' Only the CL07 upper closure is a side zipper. Its abbreviation follows the zipper type
    ''' setting: invisible, separating, or a plain "ZIP" for any other setting.
    ''' </summary>
    Friend Function GetGSUpperSideClosureAbbr() As String

        Select Case udtStyle.UClosure
            Case eULClosure.CL07
                Select Case udtSetting.ZipperType
                    Case eZipperTypes.Invisible
                        Return "INV"
                    Case eZipperTypes.Separating
                        Return "SEP"
                    Case Else
                        Return "ZIP"
                End Select

            Case Else

                Return "NC"

        End Select

    End Function

    ''' <summary>
    ''' Lower-garment counterpart of GetGSUpperSideClosureAbbr. Only LClosure CL07 yields a zipper
    ''' abbreviation, chosen by the zipper type setting.
    ''' </summary>
    Friend Function GetGSLowerSideClosureAbbr() As String

        Select Case udtStyle.LClosure
            Case eLLClosure.CL07
                Select Case udtSetting.ZipperType
                    Case eZipperTypes.Invisible
                        Return "INV"
                    Case eZipperTypes.Separating
                        Return "SEP"
                    Case Else
                        Return "ZIP"
                End Select

            Case Else

                Return "NC"

        End Select

    End Function


    Friend Function GetGSLowerClosureAbbr() As String

        ' This style is treated as zippered whatever its lower closure value, so the check comes
        ' before the closure Select.
        Select Case udtStyleText.UStyle
            Case "17th Early Gown 2"
                Select Case udtSetting.ZipperType
                    Case eZipperTypes.Invisible
                        Return "INV"
                    Case eZipperTypes.Separating
                        Return "SEP"
                    Case Else
                        Return "ZIP"
                End Select
        End Select

        ' Raw values 3, 6 and 7 all count as zippers, and 1 is single-breasted. Any other value,
        ' including 0, gives "NC".
        Select Case udtStyle.LClosure
            ' Bodysuit with Front Zipper
            Case 3, 6, 7
                Select Case udtSetting.ZipperType
                    Case eZipperTypes.Invisible
                        Return "INV"
                    Case eZipperTypes.Separating
                        Return "SEP"
                    Case Else
                        Return "ZIP"
                End Select
            Case 1
                Return "SNG"

            Case Else

                Return "NC"

        End Select
    End Function

    ''' <summary>
    ''' These styles are always "Unfitted". For other styles only the Unfitted enum gives
    ''' "Unfitted", and every other WaistFit value, including ones not set, reads as "Fitted".
    ''' </summary>
    Friend Function GetGSWaistFit() As String

        Select Case udtStyleText.UStyle
            Case "Bib Top", "Overalls", "Swing", "Tent", "Yoked Swing"
                Return "Unfitted"
            Case Else
                Select Case udtStyle.WaistFit
                    Case eWaistFit.Unfitted
                        Return "Unfitted"
                    Case Else
                        Return "Fitted"
                End Select

        End Select

    End Function

    ''' <summary>
    ''' Garment category for the grade sheet. Types not listed give an empty string, and so do type
    ''' 11 and gtPMB08 styles outside their lists. For example, type 11 "Bodysuit" gives "Jumpsuit".
    ''' </summary>
    Friend Function GetGSGarmentType() As String

        Select Case giGarmentType

            Case 5

                Return "Jumpsuit"

            Case gtPMB08

                Select Case udtStyleText.UStyle
                    Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center"
                        Return "Dress"
                    Case Else
                        Return String.Empty
                End Select

            Case 3

                Return "Dress"

            Case 11

                Select Case udtStyleText.UStyle
                    Case "Leotard"
                        Return "Leotard"
                    Case "Bodysuit"
                        Return "Jumpsuit"
                    Case Else
                        Return String.Empty
                End Select

            Case 6

                Return "Pants"

            Case 8, gtPMB06

                Return "Skirt"

            Case Else

                Return String.Empty

        End Select


    End Function

    ''' <summary>
    ''' Garment category for lower darts. Named styles override the garment type; the two gowns give
    ''' no category at all. Unlike GetGSGarmentType, type 14 counts as "Skirt" here.
    ''' </summary>
    Friend Function GetGSLowerDartsGarmentType() As String

        Select Case udtStyleText.UStyle
            Case "Bodysuit"

                Return "Pants"

            Case "Combination"

                Return "Jumpsuit"

            Case "19th Mid Gown 1"

                Return "Dress"

            Case "15th Late Gown", "16th Early Gown"

                Return String.Empty

            Case Else

                Select Case giGarmentType

                    Case gtPMB08

                        Select Case udtStyleText.UStyle
                            Case "Anarkali"

                                Return "Dress"

                            Case Else

                                Return String.Empty


                        End Select
                    Case 3

                        Return "Dress"

                    Case 5

                        Return "Jumpsuit"

                    Case 6

                        Return "Pants"

                    Case 8, 14, gtPMB06

                        Return "Skirt"

                    Case Else

                        Return String.Empty

                End Select

        End Select

    End Function

    ''' <summary>
    ''' Garment category for side seams. The default is "Sheath" rather than empty. Dress and
    ''' bodysuit style names are checked before the garment type.
    ''' </summary>
    Friend Function GetGSSideseamsGarmentType() As String

        Select Case udtStyleText.UStyle

            Case "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress"

                Return "Dress"

            Case "Combination", "Bodysuit"

                Return "Jumpsuit"

        End Select

        Select Case giGarmentType

            Case gtPMB08

                Select Case udtStyleText.UStyle

                    Case "Anarkali", "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center",
                        "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"

                        Return "Dress"

                    Case Else

                        Return "Sheath"

                End Select


            Case 5

                Return "Jumpsuit"

            ' For type 3 the upper length decides: a length of 0 gives "Sheath", and any other
            ' value gives "Dress".
            Case 3
                ' only do the Empire Waist dress by paper selection not by random chance.
                If udtStyle.ULength = 0 Then

                    Return "Sheath"

                Else

                    Return "Dress"

                End If

            Case Else

                Return "Sheath"

        End Select

    End Function

    ''' <summary>
    ''' Any of these strapless conditions wins over the sleeve style, so a "Sundress" always gives
    ''' "Straight". The Or operators evaluate every operand, which are plain field reads.
    ''' </summary>
    Friend Function GetGSJumpsuitStyle() As String

        If udtStyleText.UStyle = "Strapless" Or udtStyleText.UStyle = "Sundress" Or udtStyleText.BodiceStyle = "Bandeau" Or udtStyle.FNeckline = eNecklineStyle.NK100 Then

            Return "Straight"

        End If

        Select Case udtStyleText.UStyle

            Case "Dolman", "Kimono"

                Return "Dolman"

            Case "Raglan"

                Return "Raglan"

            Case Else

                Return "Classic"

        End Select

    End Function

    ''' <summary>
    ''' Key for the center seams of pants. The named lower styles are returned with spaces removed,
    ''' which leaves these single-word names unchanged. Otherwise only the LoWS100 waist gives a
    ''' special key.
    ''' </summary>
    Friend Function GetGSPantsCentersStyle() As String

        ' For Centers of Pants Revised January 1, 2008
        Select Case udtStyleText.LStyle

            Case "Briefs", "Pegged", "Yoked"
                Return Replace(udtStyleText.LStyle, " ", System.String.Empty)
        End Select

        If udtStyle.LWaist = eLowerWaistStyle.LoWS100 Then

            Return "HighWaist"

        ElseIf udtStyle.LWaist = eLowerWaistStyle.LoWS100 Then

            Return "Yoked"

        Else

            Return "Classic"

        End If

    End Function
    ' Pants.
    Friend Sub GetGSPantsCFClosureAbbr(ByRef sFClosure As String, ByRef sBClosure As String)

        If gbSmallPatterns Then

            Select Case udtStyleText.LClosure

                Case "Center Front"

                    sFClosure = "ZIP"
                    sBClosure = "NC"

                Case "Center Back"

                    sBClosure = "ZIP"
                    sFClosure = "NC"

                Case "Fly Front"

                    sBClosure = "NC"

                Case "Side Seam"

                    sFClosure = "NC"
                    sBClosure = "NC"

            End Select

        Else

            ' In normal mode both parameters are always assigned. A front zipper (CL03) or back
            ' zipper (CL06) gets the zipper-type abbreviation, and the other side gets "NC".
            Select Case udtStyle.LClosure

                Case eLLClosure.CL03 ' Front Zipper on Bodysuit

                    Select Case udtSetting.ZipperType
                        Case eZipperTypes.Invisible
                            sFClosure = "INV"
                        Case eZipperTypes.Separating
                            sFClosure = "SEP"
                        Case Else
                            sFClosure = "ZIP"
                    End Select
                    sBClosure = "NC"

                Case eLLClosure.CL06 ' Back Zipper

                    Select Case udtSetting.ZipperType
                        Case eZipperTypes.Invisible
                            sBClosure = "INV"
                        Case eZipperTypes.Separating
                            sBClosure = "SEP"
                        Case Else
                            sBClosure = "ZIP"
                    End Select
                    sFClosure = "NC"

                Case Else

                    sFClosure = "NC"
                    sBClosure = "NC"
            End Select

        End If

    End Sub
    ' Skirts.
    Friend Function GetGSPantsCBClosureAbbr() As String

        Select Case udtStyle.LClosure
            Case eLLClosure.CL06 ' Back Zipper

                Select Case udtSetting.ZipperType
                    Case eZipperTypes.Invisible
                        Return "INV"
                    Case eZipperTypes.Separating
                        Return "SEP"
                    Case Else
                        Return "ZIP"
                End Select

            Case Else

                Return "NC"

        End Select

    End Function

    ''' <summary>
    ''' Side seam key for pants. Listed lower styles keep their text without spaces, so "Side Panel"
    ''' gives "SidePanel". Other styles are keyed by waist style.
    ''' </summary>
    Friend Function GetGSPantsSideseamStyle() As String

        Select Case udtStyleText.LStyle

            Case "Briefs", "Panel", "Pegged", "Side Panel", "Side Placket", "Tiered", "Yoked"

                Return Replace(udtStyleText.LStyle, " ", System.String.Empty)

            Case "Skort"

                Return "Classic"

            ' The boyfriend style adds a "Casing" suffix only with the LoWS003 waist. Otherwise it
            ' becomes "NoSsBoyfriend".
            Case "No Ss Boyfriend"

                If udtStyle.LWaist = eLowerWaistStyle.LoWS003 Then

                    Return "NoSsBoyfriendCasing"
                Else
                    Return Replace(udtStyleText.LStyle, " ", System.String.Empty)

                End If


            Case Else

                If udtStyle.LWaist = eLowerWaistStyle.LoWS100 Then

                    Return "HighWaist"

                ElseIf udtStyle.LWaist = eLowerWaistStyle.LoWS100 Then

                    Return "Yoked"

                ElseIf udtStyle.LWaist = eLowerWaistStyle.LoWS003 Then

                    Return "Casing"

                Else

                    Return "Classic"

                End If

        End Select

    End Function

    ''' <summary>
    ''' Garment category used to pick upper darts. Style names are checked first. After that, types
    ''' 11 and 3 treat a length of 0 or Drop as "Sheath", and type 5 treats it as "Jumpsuit". Any
    ''' other length gives "Dress".
    ''' </summary>
    Friend Function GetGSGarmentTypeForUpperDarts() As String

        Select Case udtStyleText.UStyle

            Case "Combination"

                Return "Jumpsuit"

            Case "15th Late Gown", "16th Early Gown", "16th Mid Gown", "16th Late Gown", "19th Mid Gown 1", "Box", "Cropped", "Crop Top", "Peplum", "Classic Vest", "Formal Vest", "Tail Coat"

                Return "Dress"

            Case "15th Kirtle", "17th Early Gown 2"

                Return "Sheath"

        End Select

        Select Case giGarmentType

            Case 11

                Select Case udtStyle.ULength
                    Case 0, eWaistLength.Drop

                        Return "Sheath"

                    Case Else

                        Return "Dress"

                End Select

            Case gtPMB08

                Select Case udtStyleText.UStyle
                    Case "Anarkali", "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center",
                        "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"

                        Return "Dress"

                    Case Else

                        Return "Sheath"

                End Select

            Case 3

                Select Case udtStyle.ULength
                    Case 0, eWaistLength.Drop

                        Return "Sheath"

                    Case Else

                        Return "Dress"

                End Select

            Case 5

                Select Case udtStyle.ULength
                    Case 0, eWaistLength.Drop

                        Return "Jumpsuit"

                    Case Else

                        Return "Dress"

                End Select

            Case Else

                Return "Sheath"
        End Select


    End Function


    ''' <summary>
    ''' Bodice length key. Every path also sets gbGSWaistSeam, so after this call the flag always
    ''' matches the result for the current garment.
    ''' </summary>
    Friend Function GetGSBodiceLength() As String

        Select Case giGarmentType

            Case 11

                Select Case udtStyle.ULength
                    Case eWaistLength.Waist, eWaistLength.WaistMidThigh

                        gbGSWaistSeam = True

                        Return "Waist"

                    Case eWaistLength.Drop

                        gbGSWaistSeam = True

                        Return "Drop"

                    Case Else

                        gbGSWaistSeam = False

                        Return "NoWaistline"

                End Select

            Case 3

                ' For type 3, WaistMidThigh means an "Empire" waist, but for type 11 the same
                ' value gives "Waist". Unlisted lengths give an empty key with no waist seam.
                Select Case udtStyle.ULength

                    Case eWaistLength.Drop

                        gbGSWaistSeam = True

                        Return "Drop"

                    Case eWaistLength.WaistMidThigh

                        gbGSWaistSeam = True

                        Return "Empire"

                    Case eWaistLength.Waist, eWaistLength.WaistHalfThigh

                        gbGSWaistSeam = True

                        Return "Waist"

                    Case Else

                        gbGSWaistSeam = False

                        Return System.String.Empty

                End Select

            ' Type 8 ignores the upper length: it always returns "Waist" and clears the waist seam
            ' flag.
            Case 8

                Select Case udtStyle.ULength
                    Case Else

                        gbGSWaistSeam = False

                        Return "Waist"

                End Select

            Case 5

                Select Case udtStyle.ULength

                    Case eWaistLength.Waist, eWaistLength.WaistHalfThigh, eWaistLength.WaistMidThigh

                        gbGSWaistSeam = True

                        Return "Waist"

                    Case Else

                        gbGSWaistSeam = False

                        Return "NoWaistline"

                End Select

            Case Else

                gbGSWaistSeam = False

                Return System.String.Empty

        End Select

    End Function


    ''' <summary>
    ''' Bodice length for center seams. Unlike GetGSBodiceLength, type 11 Drop gives "Waist", and
    ''' the listed gtPMB08 blouse styles return "Waist" without touching gbGSWaistSeam, so it keeps
    ''' its earlier value.
    ''' </summary>
    Friend Function GetGSCenterSeamsBodiceLength() As String

        Select Case giGarmentType

            Case 11

                Select Case udtStyle.ULength

                    Case eWaistLength.Waist, eWaistLength.Drop, eWaistLength.WaistMidThigh

                        gbGSWaistSeam = True

                        Return "Waist"

                    Case Else

                        gbGSWaistSeam = False

                        Return System.String.Empty

                End Select

            Case gtPMB08

                Select Case udtStyleText.UStyle
                    Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center",
                        "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"

                        Return "Waist"

                    Case "Anarkali"

                        gbGSWaistSeam = True

                        Return "Waist"

                    Case Else

                        gbGSWaistSeam = False

                        Return "NoWaistline"

                End Select

            Case 3
                Select Case udtStyle.ULength

                    Case eWaistLength.Waist, eWaistLength.WaistMidThigh, eWaistLength.WaistHalfThigh, eWaistLength.Drop

                        gbGSWaistSeam = True

                        Return "Waist"

                    Case Else

                        gbGSWaistSeam = False

                        Return "NoWaistline"

                End Select

            Case 5

                Select Case udtStyle.ULength

                    Case eWaistLength.Waist, eWaistLength.WaistMidThigh, eWaistLength.WaistHalfThigh

                        gbGSWaistSeam = True

                        Return "Waist"

                    Case Else

                        gbGSWaistSeam = False

                        Return "NoWaistline"

                End Select

            Case Else

                gbGSWaistSeam = False

                Return System.String.Empty

        End Select

    End Function

    ' Waistline Style (Empire, Waist, Midriff, Drop)
    Friend Function GetGSWaistlineBodiceLength() As String

        ' Waistline style key. For types 3, 100 and 5, a length that matches no case leaves the
        ' Select and returns an empty string at the end.
        Select Case giGarmentType

            Case 11

                Select Case udtStyle.ULength

                    Case eWaistLength.WaistMidThigh

                        Return "Empire"

                    Case Else

                        Return "Waist"

                End Select

            Case 3, 100

                Select Case udtStyle.ULength

                    Case eWaistLength.Waist, eWaistLength.WaistHalfThigh

                        Return "Waist"

                    Case eWaistLength.WaistMidThigh

                        Return "Empire"

                    Case eWaistLength.Drop

                        Return "Drop"

                    Case Else

                End Select

            Case gtPMB08

                Select Case udtStyleText.UStyle
                    Case "Anarkali"

                        Return "Empire"

                    Case Else

                        Return "Waist"
                End Select

            ' For type 5, WaistHalfThigh is a "Midriff" waistline, while types 3 and 100 call the
            ' same length "Waist".
            Case 5

                Select Case udtStyle.ULength

                    Case eWaistLength.Waist

                        Return "Waist"

                    Case eWaistLength.WaistHalfThigh

                        Return "Midriff"

                    Case eWaistLength.WaistMidThigh

                        Return "Empire"

                    Case eWaistLength.Drop

                        Return "Drop"

                    Case Else

                End Select

            Case Else

                Return String.Empty

        End Select

        Return String.Empty

    End Function

    ''' <summary>
    ''' Shoulder seam key, checked in priority order. Neckline enums come first, then the lapped
    ''' shoulder, then style and bodice texts. A "Caftan" with an NK11 neckline therefore gets
    ''' "Shawl", not "Caftan".
    ''' </summary>
    Friend Function GetGSShoulderSeamStyle() As String

        If udtStyle.FNeckline = eNecklineStyle.NK13 Then

            Return "Band"

        ElseIf udtStyle.FNeckline = eNecklineStyle.NK100 Then
            ' we do not have a name
            Return "CurvedShelley"

        ElseIf udtStyle.FNeckline = eNecklineStyle.NK100 Then
            ' we do not have a name
            Return "Sabrina"

        ElseIf udtStyle.FNeckline = eNecklineStyle.NK100 Then
            ' we do not have a name
            Return "Sally"

        ElseIf udtStyle.FNeckline = eNecklineStyle.NK15 Then

            Return "Shelley"

        ElseIf udtStyle.FNeckline = eNecklineStyle.NK11 Then

            Return "Shawl"

        ElseIf udtStyle.LappedShoulder Then

            Return "LappedShoulder"

        ElseIf udtStyleText.UStyle = "Caftan" Then

            Return "Caftan"

        ElseIf udtStyleText.UStyle = "Ballerina" Or udtStyleText.BodiceStyle = "Ballerina" Then

            Return "Ballerina"

        ElseIf udtStyleText.UStyle = "One Shoulder" Or udtStyleText.BodiceStyle = "One Shoulder" Then

            Return "OneShoulder"

        ElseIf udtStyleText.UStyle = "Sari Blouse One Shoulder" Then

            Return "OneShoulder"

        ElseIf udtStyleText.UStyle = "Criss Cross" Then

            Return "CrissCross"

        ElseIf udtStyleText.UStyle = "Crossover" Then

            Return "Crossover"

        Else

            Select Case udtStyleText.UStyle
                Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"

                    Return "Oversized"

                Case "Dolman", "Kimono"

                    Return "Dolman"

                Case Else

                    Return "Classic"

            End Select

        End If

    End Function

    ''' <summary>
    ''' Side seam key. Draped type 3 garments and the short bodice styles become "Bodice" before
    ''' anything else is checked.
    ''' </summary>
    Friend Function GetGSSideseamStyle() As String
        If giGarmentType = 3 And udtStyleText.LStyle = "Draped" Then

            Return "Bodice"

        End If

        Select Case udtStyleText.UStyle
            Case "Box", "Cropped", "Crop Top"

                Return "Bodice"

        End Select

        ' bodysuit uses the BodiceStyle
        If giGarmentType = 11 Then


            ' Type 11 is keyed by bodice style. An empty bodice text gives an empty key.
            Select Case udtStyleText.BodiceStyle
                Case "Classic", "Tank"
                    Return "Classic"
                Case "Spaghetti Strap"

                    Return "StrappedScoop"

                Case Else

                    Return Replace(udtStyleText.BodiceStyle, " ", System.String.Empty)

            End Select


        Else

            Select Case udtStyleText.UStyle

                Case "Combination"

                    Return "Classic"

                Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"

                    Return "Oversized"

                Case "Dolman", "Kimono"

                    Return "Dolman"


                Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center"

                    Return "SariClassic"

                Case "Sari Blouse One Shoulder"

                    Return "SariOneShoulder"


                Case "Sari Blouse Off Shoulder"

                    Return "SariOffShoulder"


                Case "Sari Blouse Strapless"

                    Return "SariStrapless"


                Case "Sari Blouse Sundress"

                    Return "SariSundress"

                Case "Sari Blouse Halter"

                    Return "SariHalter"

                ' These styles have their own side seam blocks, keyed by the style name without
                ' spaces; for example, "Tie Top" gives "TieTop".
                Case "Ballet", "Bandeau", "Ballerina", "Crossover", "Bib Top", "Caftan", "Criss Cross", "Halter", "Off Shoulder", "One Shoulder", "Overalls", "Raglan", "Ribbing Inset", "Strapless", "Sundress", "Tie Top"

                    Return Replace(udtStyleText.UStyle, " ", System.String.Empty)

                Case "Sweatshirt", "Scarf Wrap"

                    Return "Classic"

                Case "Warm Up"

                    Return "Raglan"

                Case "Swing", "Tent", "Yoked Swing", "Belted", "Trench Coat"

                    Return "Flared"

                ' Unlisted styles are "Flared" only with the HL02 hemline sweep, and "Classic"
                ' otherwise.
                Case Else
                    If udtStyle.HemlineSweep = eHemlineSweeps.HL02 Then

                        Return "Flared"

                    Else

                        Return "Classic"

                    End If

            End Select

        End If

    End Function
    ''' <summary>
    ''' Key for the upper center seams. Type 11 checks the bodice first and then the "Bodysuit"
    ''' style. Other types check the front neckline, then sari and katori blouses, then the upper
    ''' style list.
    ''' </summary>
    Friend Function GetGSUpperCenterSeamsStyle() As String

        If giGarmentType = 11 Then
            Select Case udtStyleText.BodiceStyle
                Case "Classic", "Tank"
                    ' Plunge on Tank
                    If udtStyle.FNeckline = eNecklineStyle.NK19 Then
                        Return "Plunge"
                    Else
                        Return "Classic"
                    End If
                Case "Spaghetti Strap"

                    Return "StrappedScoop"

                Case Else

            End Select

            Select Case udtStyleText.UStyle

                Case "Bodysuit"

                    Return "Classic"


            End Select

            ' Type 11 bodices outside the lists above, on a style other than "Bodysuit", use the
            ' bodice text without spaces.
            Return Replace(udtStyleText.BodiceStyle, " ", System.String.Empty)



        Else
            ' Neckline shapes with their own center seam win over every style name, so a "Dolman"
            ' with an NK19 neckline gives "Plunge".
            Select Case udtStyle.FNeckline

                Case eNecklineStyle.NK100

                    Return "BuiltUp"

                Case eNecklineStyle.NK19

                    Return "Plunge"

                Case eNecklineStyle.NK10

                    Return "Lapel"

                Case eNecklineStyle.NK11, eNecklineStyle.NK15

                    Return "Shawl"

                Case Else

            End Select

            Select Case udtStyleText.UStyle
                Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center",
                        "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"

                    Return "Sari"

                Case Else

            End Select


            Select Case udtStyleText.UStyle

                Case "Bib Top"

                    Return "Straight"

                Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"

                    Return "Oversized"

                Case "Dolman", "Kimono"

                    Return "Dolman"

                Case "Bandeau", "Ballerina", "Crossover", "Caftan", "Criss Cross", "Halter", "Off Shoulder", "One Shoulder", "Overalls", "Raglan", "Strapless", "Sundress", "Tie Top"

                    Return Replace(udtStyleText.UStyle, " ", System.String.Empty)

                Case "Warm Up"

                    Return "Raglan"

                Case "Swing", "Tent", "Yoked Swing", "Belted", "Trench Coat"

                    Return "Flared"

                Case Else
                    If udtStyle.HemlineSweep = eHemlineSweeps.HL02 Then

                        Return "Flared"

                    Else

                        Return "Classic"

                    End If


            End Select

        End If

    End Function

    ''' <summary>
    ''' Front style key. Type 12 and type 11 are settled by their own branches. Type 11 returns on
    ''' every path, so only other types reach the style Select at the end.
    ''' </summary>
    Friend Function GetGSFrontStyle() As String

        Select Case giGarmentType

            Case 12

                Select Case udtStyleText.BodiceStyle

                    Case "Spaghetti Strap"

                        Return "StrappedScoop"

                    Case Else

                        Return Replace(udtStyleText.BodiceStyle, " ", System.String.Empty)

                End Select

            Case 11

                Select Case udtStyleText.UStyle

                    ' Here a spaghetti-strap bodice becomes "SpaghettiStrapScoop", while other
                    ' functions in this module use "StrappedScoop".
                    Case "Classic", "Leotard", "Bodysuit"
                        Select Case udtStyleText.BodiceStyle

                            Case "Classic", "Tank"

                                Return "Classic"

                            Case "Spaghetti Strap"

                                Return "SpaghettiStrapScoop"

                            Case Else

                                Return Replace(udtStyleText.BodiceStyle, " ", System.String.Empty)

                        End Select

                End Select

                Return Replace(udtStyleText.UStyle, " ", System.String.Empty)

        End Select
        Select Case udtStyleText.UStyle

            Case "Bib Top"

                Return "BibTop"

            Case "Leotard", "Skirted Leotard"

                Return "Classic"

            Case Else
                Return Replace(udtStyleText.UStyle, " ", System.String.Empty)


        End Select

    End Function

    ''' <summary>
    ''' Back style key. The listed garment types return inside the first Select. After it, an NK100
    ''' back neckline gives "Plunge" for every remaining type, type 11 included, before its bodice
    ''' is checked.
    ''' </summary>
    Friend Function GetGSBackStyle() As String

        Select Case giGarmentType

            Case gtPMB05, gtPMB07

                Return "Classic"

            Case gtPMB08

                Select Case udtStyleText.UStyle
                    Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center",
                        "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"

                        Return "Sari"

                    Case Else

                        Return "Classic"

                End Select

            Case 5
                ' Coveralls Back Style
                Select Case udtStyleText.UStyle

                    Case "Halter", "Sundress"

                        Return "Straight"

                    Case "Coveralls", "Sleeveless", "Tee Shirt", "Yoked", "Jumper", "Straight Arm"

                        Return "Classic"

                    Case Else

                        Return Replace(udtStyleText.UStyle, " ", System.String.Empty)

                End Select

        End Select

        If udtStyle.BNeckline = eNecklineStyle.NK100 Then

            Return "Plunge"

        End If

        If giGarmentType = 11 Then
            Select Case udtStyleText.BodiceStyle

                Case "Spaghetti Strap"
                    Return "StrappedScoop"

                Case Else

                    Return Replace(udtStyleText.BodiceStyle, " ", System.String.Empty)

            End Select
        End If
        Select Case udtStyleText.UStyle

            Case "Coveralls", "Sleeveless", "Tee Shirt", "Yoked", "Jumper", "Straight Arm"

                Return "Classic"

            Case Else

                Return Replace(udtStyleText.UStyle, " ", System.String.Empty)

        End Select

    End Function

    ''' <summary>
    ''' Front dart location. No torso darts means no key. The vest-like styles always put darts at
    ''' the waist, and type 11 never reports a location.
    ''' </summary>
    Friend Function GetGSFrontDartLocation() As String
        If udtStyle.NumFTorsoDarts = 0 Then

            Return String.Empty

        Else

            Select Case udtStyleText.UStyle

                Case "Peplum", "Classic Vest", "Formal Vest", "Tail Coat"

                    Return "Waist"

            End Select

            Select Case giGarmentType

                Case 11

                    Return String.Empty

                ' A length of 0 or Drop means the darts run through the torso; any other length
                ' places them at the waist.
                Case gtPMB08, 3, 5
                    Select Case udtStyle.ULength

                        Case 0, eWaistLength.Drop

                            Return "Torso"

                        Case Else

                            Return "Waist"

                    End Select

                Case Else

                    Return "Torso"

            End Select

        End If

    End Function

    ''' <summary>
    ''' Mirrors GetGSFrontDartLocation for the back, except that type 11 is not excluded and falls
    ''' to "Torso".
    ''' </summary>
    Friend Function GetGSBackDartLocation() As String

        If udtStyle.NumBTorsoDarts = 0 Then

            Return String.Empty

        Else
            Select Case udtStyleText.UStyle

                Case "Peplum", "Classic Vest", "Formal Vest", "Tail Coat"

                    Return "Waist"

            End Select

            Select Case giGarmentType

                Case gtPMB08, 3, 5

                    Select Case udtStyle.ULength

                        Case 0, eWaistLength.Drop

                            Return "Torso"

                        Case Else

                            Return "Waist"

                    End Select


                Case Else

                    Return "Torso"

            End Select

        End If

    End Function

    ''' <summary>
    ''' Style name for styles not covered elsewhere. An NK100 front neckline overrides everything.
    ''' The function name is set to an empty string first, so every path ends with a string.
    ''' </summary>
    Friend Function GetStyleName() As String

        ' Be very careful of fixed style line names that change with different necklines (don't hard code).
        ' Surcot 1 needs to have alpha characters in the first line of style name.

        ' For Styles not in the PMBStyle file on grade sheets.
        ' Returns the Neckline Style instead of the Style line where styles need to be redefined.
        GetStyleName = ""

        Select Case udtStyle.FNeckline

            Case eNecklineStyle.NK100

                Return "Sabrina"

        End Select

        ' For type 11, a "Classic" style is keyed by its bodice. Any other type 11 style is
        ' returned exactly as displayed, spaces included.
        If giGarmentType = 11 Then

            If udtStyleText.UStyle = "Classic" Then

                Select Case udtStyleText.BodiceStyle
                    Case "Classic", "Tank"

                        Return "Classic"

                    Case "Spaghetti Strap"

                        Return "StrappedScoop"

                    Case Else

                        Return Replace(udtStyleText.BodiceStyle, " ", System.String.Empty)

                End Select

            End If

            Return udtStyleText.UStyle

        Else

            ' Other types return a name only for the listed styles. All the rest give an empty
            ' string.
            Select Case udtStyleText.UStyle

                Case "Ballerina", "Crossover", "Caftan", "Dolman", "Kimono"

                    Return udtStyleText.UStyle

                Case "Oversized", "Casual", "Oversized Shirt", "Casual Shirt"

                    Return "Oversized"

                Case "Criss Cross"
                    ' PMBStyle for criss cross depends on the darts

                    If udtStyle.FDarts = 0 Then

                        Return "CrissCrossNoDart"

                    Else

                        Return "CrissCrossDarted"

                    End If

            End Select

        End If

        Return String.Empty


    End Function

    ''' <summary>
    ''' Center seam key for skirts, checked in order: high waist, then flare (HL02 sweep or "A-Line"
    ''' text), then casing, then style line.
    ''' </summary>
    Friend Function GetGSSkirtCentersName() As String

        If udtStyle.LWaist = eLowerWaistStyle.LoWS100 Then

            Return "HighWaist"

        Else
            If udtStyle.HemlineSweep = eHemlineSweeps.HL02 Then

                Return "Flared"

            ElseIf udtStyleText.LStyle = "A-Line" Then

                Return "Flared"

            Else

                ' An LoWS003 waist counts as a casing only when the garment is unfitted or the
                ' Skirt program is running. Otherwise it falls through to the style line list.
                If udtStyle.LWaist = eLowerWaistStyle.LoWS003 Then

                    If udtStyle.WaistFit = eWaistFit.Unfitted Then

                        Return "Casing"

                    End If

                    If udtGlobal.ProgramFlag = ePrograms.Skirt Then

                        Return "Casing"

                    End If

                End If

                ' Always use style line with MT
                Select Case udtStyleText.LStyle

                    Case "Handkerchief", "Circle", "Slinky", "Tiered" ' to solve text only issue with MT

                        Return udtStyleText.LStyle

                    Case Else

                        Return "Classic"


                End Select

            End If

        End If

    End Function

    ''' <summary>
    ''' Skirt key. Type 100 has its own rules, and other types go through fishtail, high-waist and
    ''' casing checks before the style lists. The function name holds an empty string from the
    ''' start, so a branch that ends without a Return yields that empty string.
    ''' </summary>
    Friend Function GetGSSkirtName() As String

        GetGSSkirtName = System.String.Empty

        Select Case udtStyleText.UStyle

            Case "17th Early Gown 2"

                Return "Circle"

            Case Else

                Select Case giGarmentType

                    Case 100

                        Select Case udtStyleText.LStyle
                            Case "Gathered"

                                Return "Gathered"

                            Case Else

                                ' For type 100, waist values LoWS003, 8 and 7 all give "Casing". A
                                ' "Straight" style line is keyed as "Classic".
                                If udtStyle.LWaist = eLowerWaistStyle.LoWS003 Then

                                    Return "Casing"

                                ElseIf udtStyle.LWaist = 8 Then

                                    Return "Casing"

                                ElseIf udtStyle.LWaist = 7 Then

                                    Return "Casing"

                                Else

                                    If udtStyleText.LStyle = "Straight" Then

                                        Return "Classic"

                                    Else

                                        Return Replace(udtStyleText.LStyle, " ", System.String.Empty)

                                    End If

                                End If

                        End Select

                    Case Else

                        If udtStyle.HemShape = eHemShapes.HS100 Then

                            Return "Fishtail"

                        ElseIf udtStyle.LWaist = eLowerWaistStyle.LoWS100 Then

                            Return "HighWaist"

                        Else

                            If udtStyle.LWaist = eLowerWaistStyle.LoWS003 Then

                                If udtStyle.WaistFit = eWaistFit.Unfitted Then

                                    Return "Casing"

                                End If

                                If udtGlobal.ProgramFlag = ePrograms.Skirt Then

                                    Return "Casing"

                                End If

                            End If

                            ' gtPMB06 has a shorter list. Its yoke variants become "Flared", "Side
                            ' Drape" gives "SideDrape", and all others are "Classic".
                            If giGarmentType = gtPMB06 Then


                                Select Case udtStyleText.LStyle


                                    Case "Double U Yoke", "Flared Hip Yoke", "Stepped Panel", "X Yoke", "Yoke with Side Pleats", "Yoked with Side Train"

                                        Return "Flared"


                                    Case "Side Drape"

                                        Return Replace(udtStyleText.LStyle, " ", System.String.Empty)


                                    Case Else

                                        Return "Classic"

                                End Select

                            Else
                                Select Case udtStyleText.LStyle

                                    Case "Double U Yoke", "Flared Hip Yoke"

                                        Return "Flared"

                                    Case "Classic", "Box Pleats", "Trouser Pleats", "Hip Hugger", "Jeans", "Pull On", "Wrap", "Pegged", "Side Panel", "Puzzle", "Cabana", "Contoured", "Ruched", "Shirred", "Asymmetrical", "Eight Panel", "Tiered", "Yoked", "Chevron"

                                        Return "Classic"

                                    Case "A-Line", "Bubble"

                                        Return "Flared"

                                    Case "Knife Pleats"

                                        Return "Pleated"

                                    Case "Handkerchief", "Slash Waist"

                                        Return "Handkerchief"

                                    Case "Gored", "Straight Gored", "Flared Gored", "Trumpet"

                                        Return "Gored"

                                    Case "Inset Hem"

                                        ' An "Inset Hem" skirt with an inset-pleat text other than
                                        ' these two leaves the Select with no Return and gets the
                                        ' empty string stored at the start.
                                        Select Case udtStyleText.InsetPleats

                                            Case "Side Panel"

                                                Return "InsetHemSidePanel"

                                            Case "Back Panel"

                                                Return "Gored"

                                            Case Else

                                        End Select


                                    Case "Gathered Circle"

                                        Return "Circle"

                                    Case "Flounced"

                                        ' This runs only for types other than 100 and gtPMB06;
                                        ' there "Flounced" keeps its name only for type 11.
                                        If giGarmentType = 11 Then

                                            Return "Flounced"

                                        Else

                                            Return "Classic"

                                        End If


                                    Case Else

                                        Return Replace(udtStyleText.LStyle, " ", System.String.Empty)

                                End Select

                            End If

                        End If
                End Select

        End Select

    End Function

    ''' <summary>
    ''' Midriff style key. Only sleeve-shape and strapless styles differ from "Classic".
    ''' </summary>
    Friend Function GetGSMidriffStyleName() As String

        Select Case udtStyleText.UStyle

            Case "Dolman", "Kimono"

                Return "Dolman"

            Case "Raglan"

                Return "Raglan"

            Case "Strapless", "Bandeau"

                Return "Strapless"

            Case Else

                Return "Classic"


        End Select

    End Function

    ''' <summary>
    ''' Toddler closure abbreviation from the upper closure. CL01 and CL100 are single-breasted,
    ''' CL03 and CL06 are zippers, and anything else has none.
    ''' </summary>
    Friend Function GetToddlerClosure() As String

        Select Case udtStyle.UClosure

            Case eULClosure.CL01, eULClosure.CL100

                Return "SNG"

            Case eULClosure.CL03, eULClosure.CL06

                Return "ZIP"

            Case Else

                Return "NC"

        End Select

    End Function


    ''' <summary>
    ''' Fills the toddler center-seam style, bodice length and garment through ByRef parameters.
    ''' Garment names are upper case here, unlike the other functions. The sheath branch does not
    ''' set sBodiceLength, so the caller's value stays.
    ''' </summary>
    Friend Sub GetToddlerCenterSeams(ByRef sStyle As String, ByRef sBodiceLength As String, ByRef sGarment As String)

        ' Toddler 8-07.

        Select Case udtStyleText.UStyle

            Case "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress"

                sStyle = "Classic"
                sBodiceLength = "Waist"
                sGarment = "DRESS"

            Case Else

                sGarment = "SHEATH"

                Select Case udtStyleText.UStyle

                    Case "Sundress"

                        sStyle = "SundressStraight"

                    Case "Raglan"

                        sStyle = "Raglan"

                    Case "Kimono", "Dolman"

                        sStyle = "Dolman"

                    Case "Tie Top"

                        sStyle = "TieTop"

                    Case Else

                        sStyle = "Classic"

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Style key for historic garments. The listed period styles use their name without spaces, so
    ''' "15th Kirtle" gives "15thKirtle". A few others share "ByzantineStola" or "Dolman", and the
    ''' rest are "Classic".
    ''' </summary>
    Friend Sub GetGSHistoricStyles(ByRef sStyle As String)

        Select Case udtStyleText.UStyle

            Case "Combination"

                sStyle = "Classic"

            Case "Kalasiris", "12th Bliaut Corsage", "14th Cotehardie", "15th Kirtle",
                    "15th Gown", "16th Empire Gown", "16th Mid Gown", "16th Late Gown",
                    "17th Early Gown 1", "17th Early Gown 2", "17th Mid Gown",
                    "19th Mid Gown 2", "19th Late Gown", "Chemisette", "Classic Chemise", "Dolman Chemise", "Raglan Chemise", "Yoked Chemise", "Shift"

                sStyle = Replace(udtStyleText.UStyle, " ", System.String.Empty)

            Case "Byzantine Stola", "11th Tunic"

                sStyle = "ByzantineStola"

            Case "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown"

                sStyle = "Dolman"

            Case "Kimono", "Dolman"

                sStyle = "Dolman"

            Case Else

                sStyle = "Classic"

        End Select

    End Sub

    ''' <summary>
    ''' Center seam key for historic styles. It follows the same pattern as GetGSHistoricStyles,
    ''' with its own list of styles that keep their space-free name.
    ''' </summary>
    Friend Sub GetGSHistoricCenterSeams(ByRef sStyle As String)

        Select Case udtStyleText.UStyle

            Case "Combination"

                sStyle = "Classic"

            Case "Egyptian Sheath", "Romanesque Gown"

                sStyle = "Dolman"

            Case "Kalasiris", "Byzantine Stola", "Roman Dalmatic", "11th Gown", "11th Tunic",
                    "12th Bliaut Corsage", "12th Early Gown", "12th Late Gown", "13th Gown",
                    "14th Sideless Gown 1", "14th Sideless Gown 2", "14th Cotehardie", "14th Kirtle",
                    "15th Houppelande", "15th Gown", "15th Late Gown", "16th Early Gown", "16th Empire Gown",
                    "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Early Gown 2", "17th Mid Gown"

                sStyle = Replace(udtStyleText.UStyle, " ", System.String.Empty)

            Case "Classic Chemise", "Dolman Chemise", "Raglan Chemise", "Yoked Chemise", "Shift"

                sStyle = Replace(udtStyleText.UStyle, " ", System.String.Empty)
            Case Else

                sStyle = "Classic"

        End Select

    End Sub

    ''' <summary>
    ''' Only the listed early styles have dolman armholes; all others use "Classic".
    ''' </summary>
    Friend Sub GetGSHistoricArmholes(ByRef sStyle As String)

        Select Case udtStyleText.UStyle

            Case "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown", "Byzantine Stola",
                    "11th Gown", "11th Tunic", "12th Early Gown", "12th Late Gown", "13th Gown"

                sStyle = "Dolman"

            Case Else

                sStyle = "Classic"

        End Select

    End Sub

    ''' <summary>
    ''' Unlike the other historic helpers, the default here is the style name without spaces rather
    ''' than "Classic", so "Classic Chemise" gives "ClassicChemise".
    ''' </summary>
    Friend Sub GetGSHistoricSideseamStyles(ByRef sStyle As String)

        Select Case udtStyleText.UStyle

            Case "Egyptian Sheath", "Romanesque Gown"

                sStyle = "Dolman"

            Case Else

                sStyle = Replace(udtStyleText.UStyle, " ", System.String.Empty)

        End Select

    End Sub

    ''' <summary>
    ''' Both lists behave the same: HL02 gives "Flared", and any other sweep gives "Straight".
    ''' Styles in neither list have no historic hemline key.
    ''' </summary>
    Friend Function GetGSHistoricHemlineSweep() As String

        Select Case udtStyleText.UStyle

            Case "Byzantine Stola", "Egyptian Sheath", "Romanesque Gown", "Roman Dalmatic", "11th Gown", "11th Tunic", "12th Bliaut 3",
                    "14th Cotehardie", "14th Kirtle", "15th Late Gown", "16th Early Gown"

                If udtStyle.HemlineSweep = eHemlineSweeps.HL02 Then

                    Return "Flared"

                Else

                    Return "Straight"

                End If

            Case "Classic Chemise", "Dolman Chemise", "Raglan Chemise", "Shift"

                If udtStyle.HemlineSweep = eHemlineSweeps.HL02 Then

                    Return "Flared"

                Else

                    Return "Straight"

                End If

            Case Else

                Return String.Empty

        End Select


    End Function

    Friend Function GetGSHistoricGussets() As String

        Select Case udtStyleText.UStyle

            Case "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown"

                Return "Gusset"

            Case Else

                Return String.Empty

        End Select


    End Function

    ''' <summary>
    ''' "Surcote 4" writes CN30 into the shared udtStyle.CollarStyle and leaves sCollar unchanged.
    ''' The other cases set only sCollar: stand collars become "Mandarin", and the rest use the
    ''' collar text without spaces.
    ''' </summary>
    Friend Sub GetGSHistoricCollars(ByRef sCollar As String)

        ' used in Surcote 4
        Select Case udtStyleText.UStyle

            Case "Surcote 4"

                udtStyle.CollarStyle = eCollarStyle.CN30

            Case "Surcote 3" ' Must change Mandarin on CD to Standing Mandarin

                sCollar = "Mandarin"

            Case Else

                Select Case udtStyleText.CollarStyle

                    Case "Stand", "Sewn On Stand"

                        sCollar = "Mandarin"

                    Case Else

                        sCollar = Replace(udtStyleText.CollarStyle, " ", System.String.Empty)

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Collar front closure for historic styles. CL03, CL14 and CL100 count as zippers, CL01 is
    ''' single-breasted, and the rest have none.
    ''' </summary>
    Friend Function GetGSHistoricCollarFrontClosureAbbr() As String

        Select Case udtStyle.UClosure
            Case eULClosure.CL03, eULClosure.CL14, eULClosure.CL100 ' Zipper

                Return "ZIP"

            Case eULClosure.CL01 ' Button and Loop

                Return "SNG"

            Case Else

                Return "NC"

        End Select

    End Function

    ''' <summary>
    ''' Here CL14 and CL100 have their own abbreviations, while GetGSHistoricCollarFrontClosureAbbr
    ''' treats both as zippers.
    ''' </summary>
    Friend Function GetGSHistoricCenterFrontClosureAbbr() As String

        Select Case udtStyle.UClosure
            Case eULClosure.CL03 ' Zipper

                Return "ZIP"

            Case eULClosure.CL100 ' Lacing

                Return "LAC"

            Case eULClosure.CL14 ' Gussets

                Return "GUS"

            Case eULClosure.CL01 ' Button and Loop

                Return "SNG"

            Case Else

                Return "NC"

        End Select

    End Function

    ''' <summary>
    ''' Both LoCL06 and LoCL07 count as lacing here, and LoCL05 as gussets.
    ''' </summary>
    Friend Function GetGSHistoricCenterBackClosureAbbr() As String

        Select Case udtStyle.BClosure
            Case eLowClosure.LoCL01 ' Zipper

                Return "ZIP"

            Case eLowClosure.LoCL06, eLowClosure.LoCL07 ' Lacing

                Return "LAC"

            Case eLowClosure.LoCL05 ' Gussets

                Return "GUS"

            Case Else

                Return "NC"

        End Select


    End Function

    ''' <summary>
    ''' Corset closure as a readable phrase rather than an abbreviation. Type 10 is decided by its
    ''' bra closure alone and returns before the back closure is looked at.
    ''' </summary>
    Friend Function GetCorsetClosure() As String

        Select Case giGarmentType

            Case 10

                Select Case udtStyle.BraClosure

                    Case eGarmentClosure.GAR100

                        Return "Back Hooks"

                    Case Else

                        Return String.Empty

                End Select

        End Select

        Select Case udtStyle.BClosure

            Case eLowClosure.LoCL06

                Return "Back Hooks"

            Case eLowClosure.LoCL07

                Return "Back Lacing"

            Case eLowClosure.LoCL01

                Return "Back Zipper"

            Case eLowClosure.LoCL03

                Return "Back Buttons"

            Case eLowClosure.LoCL05

                Return "Back Opening"

            Case Else

                Return String.Empty

        End Select

    End Function

End Module
