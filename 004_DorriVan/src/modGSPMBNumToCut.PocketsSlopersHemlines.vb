' Builds the "number to cut" instructions for a pattern as HTML bullet rows appended to a
' caller-owned string, covering pockets and flaps, fitting slopers, and hemlines. Each procedure
' reads the shared style selections, using the numeric fields in udtStyle to decide whether a
' section applies and the matching text in udtStyleText to choose and label the bullets. Every
' section follows the same order: CreateBulletListRowHTML with sColSpan opens a row,
' AppendBulletItemHTMLArrow adds one bullet per piece, and EndBulletListRowHTML closes it, so an
' open call without its matching close would leave the markup unbalanced.
Partial Module modGSPMBNumToCut

    ''' <summary>
    ''' Appends one bullet row holding all pocket lines: front pockets from slots 1 to 4, flaps from
    ''' slots 5 to 8, then the single lower pocket. sBodyText is extended in place, and nothing is
    ''' written when every pocket number is zero or below.
    ''' </summary>
    Friend Sub GetPocketsNumToCut(ByRef sBodyText As String)

        Dim sPocket As String = ""

        ' The row is opened once for all three groups, and the identical test before the closing
        ' call keeps open and close paired; changing one condition without the other would break
        ' the HTML.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
            Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 _
            Or udtStyle.LPocket > 0 Then

            '"Num to Cut Pockets"
            CreateBulletListRowHTML(sColSpan, sBodyText)
        End If

        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Then
            ' Once any of the first four numbers is positive, all four text slots are read. A slot
            ' whose own number is zero still adds a bullet unless its text is "No Pocket".
            For iPocket As Integer = 1 To 4
                Select Case iPocket
                    Case 1
                        sPocket = udtStyleText.Pocket1
                    Case 2
                        sPocket = udtStyleText.Pocket2
                    Case 3
                        sPocket = udtStyleText.Pocket3
                    Case 4
                        sPocket = udtStyleText.Pocket4
                End Select
                If sPocket <> "No Pocket" Then
                    Select Case sPocket
                        ' Gusset and Banded add two bullets. For example, "Banded" gives "Banded
                        ' Pocket: Cut number desired; Pocket Band: Cut same number as pocket"
                        ' followed by an optional flap line.
                        Case "Gusset", "Banded"

                            ' bias 1/2" wide for binding.

                            AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Pocket: Cut number desired; Pocket Band: Cut same number as pocket", sBodyText)

                            AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Pocket Flap - Optional: Cut number desired", sBodyText)

                        Case "Gathered"

                            AppendBulletItemHTMLArrow(GetArrowColor, sPocket & _
                                " Pocket: Cut number desired; Pocket Lining: Cut same number as pocket", sBodyText)

                        Case "Zip Patch"

                            AppendBulletItemHTMLArrow(GetArrowColor, sPocket & _
                                " Pocket: Cut number desired; Pocket Facing: Cut same number as pocket", sBodyText)

                        Case "Patch", "Chevron", "Pleated", "Tucked", "Bellows", "Accordion", "Box", "Jeans", "Cargo"
                            AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Pocket: Cut number desired", sBodyText)

                        Case "Hoodie"

                            ' The cut count depends on the closure. UClosure 0 or 7 gives one
                            ' piece on the fold, and any other value, such as 3, gives two
                            ' separate pieces.
                            Select Case udtStyle.UClosure
                                Case 0, 7 'For No Button 0, button and Loops 7
                                    AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Pocket: Cut 1 on fold; Facing: Cut 1 on fold, if a lined pocket is desired", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Pocket: Cut 2; Facing: Cut 2, if a lined pocket is desired", sBodyText)
                            End Select

                        ' Any pocket text not listed above falls here and gets the generic pocket,
                        ' facing and interfacing line.
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Pocket: Cut number desired; Facing: cut same number as pockets; Interfacing: Cut same number as pockets, if desired", sBodyText)

                    End Select
                End If
            Next iPocket
        End If

        ' Slots 5 to 8 hold flap choices rather than pockets. Each is skipped only when its text
        ' is "No Flap", and every other text gets the same flap, facing and interfacing line.
        If udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Then
            For iPocket As Integer = 5 To 8
                Select Case iPocket
                    Case 5
                        sPocket = udtStyleText.Pocket5
                    Case 6
                        sPocket = udtStyleText.Pocket6
                    Case 7
                        sPocket = udtStyleText.Pocket7
                    Case 8
                        sPocket = udtStyleText.Pocket8
                End Select
                If sPocket <> "No Flap" Then
                    AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Flap: Cut number desired; Facing: cut same number as pockets; Interfacing: Cut same number as pockets, if desired", sBodyText)
                End If
            Next iPocket
        End If

        ' There is one lower pocket. A text that matches none of the cases below adds no bullet,
        ' but the shared row is still open and is closed further down.
        If udtStyle.LPocket > 0 Then
            sPocket = udtStyleText.LPocket
            Select Case sPocket
                Case "Zip Pouch", "Inset"
                    'zip pouch pocket welt must be continuous fold with Facing so no seam in welt
                    AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Pocket: Cut 2 for each number of pockets desired", sBodyText)

                Case "Welt"
                    AppendBulletItemHTMLArrow(GetArrowColor, sPocket & " Welt: Cut number desired; Pocket Bag: Cut same number as welt", sBodyText)

                Case "Front Hip"
                    ' From here the label reads udtStyleText.LPocket directly. It holds the same
                    ' text as sPocket, so the output is unchanged.
                    AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.LPocket & " Pocket: Cut 2; Facing: Cut 2 if lined pocket is desired", sBodyText)

                Case "Slash"
                    AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.LPocket & " Pocket Bag: Cut 4; Welt: Cut 2; Interfacing: Cut 2", sBodyText)

                Case "Inseam"
                    ' won't need to cut facing; pocket bag becomes the binding
                    AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.LPocket & " Pocket: Cut 4", sBodyText)

                Case "Control", "Trouser", "Scoop", "Western", "Jeans"
                    AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.LPocket & " Pocket: Cut 2; Pocket Bag: Cut 2", sBodyText)
            End Select
        End If

        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
            Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 _
            Or udtStyle.LPocket > 0 Then
            EndBulletListRowHTML(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Appends the pieces to cut for a fitting sloper, chosen by the style text. The row is opened
    ''' and closed unconditionally, so a style name not listed yields an empty bullet row rather
    ''' than nothing.
    ''' </summary>
    Friend Sub GetPMBSlopersNumToCut(ByRef sBodyText As String)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Each listed style emits three to five bullets in a fixed order. For example, "Bodice
        ' Sloper" adds three bodice pieces followed by two skirt pieces, while "Fitting Pants"
        ' adds two fronts, two backs and one waistband.
        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                AppendBulletItemHTMLArrow(GetArrowColor, "Dress Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Dress Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Dress Sleeve: Cut 2", sBodyText)
            Case "Bodice Sloper"
                AppendBulletItemHTMLArrow(GetArrowColor, "Bodice Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Bodice Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Bodice Sleeve: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
            Case "Strapless Fitting Dress"
                AppendBulletItemHTMLArrow(GetArrowColor, "Strapless Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Strapless Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Strapless Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Strapless Side Back: Cut 2", sBodyText)
            Case "Fitting Pants"
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants Waistband: Cut 1", sBodyText)
            Case "Fitting Skirt"
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Waistband: Cut 1", sBodyText)
        End Select

        '"Num to Cut Sloper"
        EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Appends the hemline pieces, then an optional fishtail row. Garment types 5 and 6 are driven
    ''' by PantsHemline and every other type by HemlineTreatment, but in both branches the label
    ''' text comes from udtStyleText.HemlineTreatment.
    ''' </summary>
    Friend Sub GetHemlinesNumToCut(ByRef sBodyText As String)

        Select Case giGarmentType
            Case 5, 6
                If udtStyle.PantsHemline > 0 Then
                    CreateBulletListRowHTML(sColSpan, sBodyText)

                    Select Case udtStyle.PantsHemline ' heml only selects on select column change
                        ' Only PantsHemline values 2, 4 and 100 produce a bullet. Any other
                        ' positive value still opens and closes the row, leaving it empty.
                        Case 2, 4, 100
                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut 2", sBodyText)
                    End Select
                    EndBulletListRowHTML(sBodyText)
                End If

            Case Else

                ' The numeric treatment only gates the section, while the case is chosen on the
                ' text. A positive number whose text matches no case gives an empty row.
                If udtStyle.HemlineTreatment > 0 Then
                    CreateBulletListRowHTML(sColSpan, sBodyText)

                    Select Case udtStyleText.HemlineTreatment
                        Case "Ruffle"

                            'Original garment hemline style cut desired; Original hemline: No need to add facing, don't 
                            '  add seam allowance and hem if seam allowance included in pattern. Cut 1/4 to 1 inch wider than;
                            '  desired finished hemline width, (depending on amount of gather) 1/3 to 1/2 on the bias to hang straighter.
                            'Try  'Remove seam allowance and hem from original pattern'; 
                            '  if necessary, cut a new desired hemline style.

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut 4 or Cut 2 on fold", sBodyText)

                        Case "Flounce"

                            'Original garment hemline style cut desired; Original hemline: No reason to add facing, don't 
                            '  add seam allowance and hem if seam allowance included in pattern. Cut a separate flounce pattern or 
                            '  add desired amount for outer bounce to the original pattern pieces of center disk. The outer 
                            '  ring of a heavier-weight fabric like an upholstery cotton can hang better than a light-weight fabric. 
                            '  The two outer layers may be cut as one.

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut 1", sBodyText)


                        Case "Graduated"

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut 1", sBodyText)

                        ' Scallops and Points leave the count open instead of giving a fixed
                        ' number of pieces.
                        Case "Scallops", "Points"

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut Number Desired", sBodyText)


                        Case "Handkerchief"

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut 4", sBodyText)

                        Case "Godets"

                            ' Godets are labelled with the godet style text instead of the hemline
                            ' treatment name.
                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.GodetStyle & " Godet: Cut Desired Number", sBodyText)

                        Case "Ribbing"

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Ribbing: Cut 1 on fold", sBodyText)

                        Case "Band"

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut 1", sBodyText)

                        Case "Pleats"

                            AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.HemlineTreatment & " Hemline: Cut 2", sBodyText)

                    End Select

                    EndBulletListRowHTML(sBodyText)
                End If

        End Select


        ' The fishtail row is checked after and apart from the garment-type branch. A HemShape of
        ' 100 therefore adds its own row, with two front and two back pieces, for any garment type
        ' and in addition to any hemline row above.
        If udtStyle.HemShape = 100 Then
            CreateBulletListRowHTML(sColSpan, sBodyText)

            AppendBulletItemHTMLArrow(GetArrowColor, "Fishtail Front: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Fishtail Back: Cut 2", sBodyText)

            EndBulletListRowHTML(sBodyText)

        End If

    End Sub

End Module
