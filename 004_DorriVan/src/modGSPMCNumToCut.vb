' Writes the "Patterns to Cut" and "Notions" parts of an HTML guide sheet, appending to the
' caller's sBodyText, and fills and writes the step arrays for the current garment. Each routine
' branches on giGarmentType and the style text and style codes in udtStyleText and udtStyle.
' GetPMCNumToCut writes a per-type cut list and then always calls GetPMCNotions. GetPMCNotions
' first turns closures and waist codes into a notions code, zipper lengths and an elastic flag,
' then writes a bullet row only when there is something to list. Elastic cutting guides are
' appended after that.
Partial Module modGSPMCNumToCut
    ''' <summary>
    ''' Column span passed as text to every bullet list row this module opens.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' sBodyText is passed ByRef so each guide-sheet routine appends to the same HTML string.
    ''' Garment types 10 and 11 add nothing here.
    ''' </summary>
    Friend Sub FillGSPMCArrays(ByRef sBodyText As String)
        ' In each branch below, the Fill call comes before the matching GuideSheetSteps call that
        ' writes into sBodyText.
        Select Case giGarmentType
            Case 1
                ' Dress Sloper Arrays
                PMCFitGarmentGuide(sBodyText)

            ' Garment types 2, 3, 4, 5 and 7 share the top arrays. Only the style names "Leotard"
            ' and "Skirted Leotard" switch to the leotard arrays and steps.
            Case 2, 3, 4, 5, 7
                ' Fill Top Guide Arrays
                If udtStyleText.UStyle = "Leotard" Or udtStyleText.UStyle = "Skirted Leotard" Then
                    FillLeotardStepsArray()
                    LeotardGuideSheetSteps(sBodyText)
                Else
                    FillTopStepsArray()
                    SheathGuideSheetSteps(sBodyText)
                End If

            Case 6
                ' Fill Pants Guide Arrays
                FillPantsStepsArray()
                PantGuideSheetSteps(sBodyText)

            Case 8
                ' Fill Skirt Guide Arrays
                FillSkirtsStepsArray()
                SkirtGuideSheetSteps(sBodyText)

            Case 12
                ' Fill Swimwear Guide Arrays
                FillSwimwearStepsArray()
                SwimwearGuideSheetSteps(sBodyText)

            ' Type 100 fills its own step array but is written with the same sheath steps routine
            ' used for tops.
            Case 100
                ' Fill Toddlers Guide Arrays
                FillToddlersStepsArray()
                SheathGuideSheetSteps(sBodyText)

            Case 9
                ' Fill Accessories Guide Arrays
                PMCAccessoriesGarmentGuide(sBodyText)

            Case 10
            Case 11
        End Select
    End Sub
    ''' <summary>
    ''' Writes a divider and heading, then one cut list chosen by garment type. Types 7, 10 and 11
    ''' write no cut list, but the notions section still follows for every type.
    ''' </summary>
    Friend Sub GetPMCNumToCut(ByRef sBodyText As String)
        InsertImageDivider()
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)
        Select Case giGarmentType
            Case 1
                GetPMCSlopersNumToCut(sBodyText)
            Case 3
                GetPMCDressesNumToCut(sBodyText)
            Case 2
                GetPMCBlousesNumToCut(sBodyText)
            Case 4
                GetPMCJacketsNumToCut(sBodyText)
            Case 5
                GetPMCJumpsuitsNumToCut(sBodyText)
            Case 6
                GetPMCPantsNumToCut(sBodyText)
            Case 8
                GetPMCSkirtsNumToCut(sBodyText)
            Case 12
                GetPMCSwimwearNumToCut(sBodyText)
            ' Type 100 uses the infants cut list, while FillGSPMCArrays uses the toddlers step
            ' array for the same type.
            Case 100
                GetPMCInfantsNumToCut(sBodyText)
            Case 9
                GetPMCAccessoriesNumToCut(sBodyText)
            Case 7
            Case 10
            Case 11
        End Select

        ' Runs for every garment type, including those with no cut list above.
        GetPMCNotions(sBodyText)
    End Sub
    ''' <summary>
    ''' Works in two stages: the Select on garment type sets the notions code, zipper lengths and
    ''' bShowElastic, and the output stage reads only those locals. Later assignments in a branch
    ''' overwrite earlier ones, so the last matching closure or style decides the notions code.
    ''' </summary>
    Friend Sub GetPMCNotions(ByRef sBodyText As String)
        ' Locals start at 0 or False, so any type or style the Select does not reach lists no
        ' zipper, no notions code and no elastic.
        Dim iZipLength As Integer
        Dim iFZipLength As Integer
        Dim iBZipLength As Integer
        Dim bShowElastic As Boolean
        Dim iStretchLength As Integer

        ' Define Notions Text
        Select Case giGarmentType
            Case 12
                iStretchLength = 3

            Case 1
                ' define zipper lengths for slopers by style
                Select Case udtStyleText.UStyle

                    Case "Fitting Top", "Fitting Leotard"
                        ' The inner CInt rounds the measured length to a whole number before the
                        ' unit factor is applied. The outer CInt rounds the converted result.
                        iBZipLength = CInt(CInt(udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits)
                    Case "Fitting Pants", "Fitting Skirt"
                        ' Unlike the fitting top, no inner CInt is used here, so the difference is
                        ' converted before it is rounded.
                        iZipLength = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                End Select
                iStretchLength = 1

            Case 2, 3, 4, 5
                ' Below added for toddler dresses
                Select Case udtStyle.UClosure
                    Case 3
                        iFZipLength = CInt((udtMeas.Cf - udtSetting.FNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                        iStretchLength = 1
                    Case 1, 2, 4, 5
                        iStretchLength = 2
                    Case Else
                        iStretchLength = 0
                End Select
                ' below promoted from underneath CfClosure.  Added for Toddler Dress.
                Select Case udtStyle.BClosure
                    Case 1
                        iBZipLength = CInt((udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                        iStretchLength = 1
                    Case 3
                        iStretchLength = 2
                End Select
                ' "Peasant" overrides every closure result with code 4, which lists the casing and
                ' neckline elastic instead.
                Select Case udtStyleText.UStyle
                    Case "Peasant"
                        iStretchLength = 4
                End Select


            Case 6
                Select Case udtStyle.LClosure
                    Case 3, 8
                        ' For example, HipDepth 9 and CfDrop 1.5 give 7.5, which CInt rounds to 8.
                        ' With a unit factor of 1, that lists an 8-unit zipper.
                        iZipLength = CInt(CInt(udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                        iStretchLength = 1
                    Case 7
                        iZipLength = CInt(CInt(udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iStretchLength = 1
                    Case 6
                        iZipLength = CInt(CInt(udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        iStretchLength = 1
                    Case Else
                        If udtStyleText.LStyle = "Sailor" Then
                            iStretchLength = 2
                        Else
                            iStretchLength = 0
                        End If
                End Select

                ' Waist codes 3, 4, 5 and 100 list waist elastic for pants, except the "Dojo
                ' Pants" style.
                Select Case udtStyle.LWaist
                    Case 3, 4, 5, 100
                        If udtStyleText.LStyle <> "Dojo Pants" Then
                            bShowElastic = True
                        Else
                            bShowElastic = False
                        End If
                    Case Else
                        bShowElastic = False
                End Select
            Case 8
                ' Updated to add sarong and other new skirts
                Select Case udtStyle.LClosure
                    Case 1
                        iStretchLength = 2
                    Case 3
                        ' Missed one skirt above for paperbag and sarong skirt
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iStretchLength = 0
                            Case Else
                                iZipLength = CInt(CInt(udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                                iStretchLength = 1
                        End Select
                    Case 7
                        iZipLength = CInt(CInt(udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iStretchLength = 1
                    Case 6
                        ' Missed one skirt once again
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iStretchLength = 0
                            Case Else
                                iZipLength = CInt(CInt(udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                                iStretchLength = 1
                        End Select
                    Case Else
                        iStretchLength = 0
                End Select

                Select Case udtStyle.LWaist
                    Case 3, 4, 5, 100
                        bShowElastic = True
                    Case Else
                        bShowElastic = False
                End Select
        End Select

        'show notions row only if there are notions
        If iStretchLength > 0 OrElse bShowElastic Then
            InsertImageDivider()
            InsertGSHeadingHTML("Notions", sBodyText)
            '-------------------- NOTIONS --------------------            
            CreateBulletListRowHTML(sColSpan, sBodyText)
            ' iStretchLength is a notions code, not a length. 1 lists zippers, 2 lists buttons, 3
            ' lists swimwear elastic and 4 lists peasant casing. 0 lists none of them.
            Select Case iStretchLength

                Case 1  ' skirts and pants backwaist zipper

                    ' Zipper type 3 replaces computed lengths with a measure-the-seam instruction.
                    If udtSetting.ZipperType = 3 Then
                        AppendBulletItemHTMLArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        ' Pants and skirts skip the extra line about extending past the fullest
                        ' part of the body.
                        Select Case giGarmentType
                            Case 6, 8
                            Case Else
                                AppendBulletItemHTMLArrow("gold", "For garments longer than hip depth, zipper should extend " & _
                                                          "past the fullest part of the body", sBodyText)
                        End Select

                    Else
                        ' this code is not fully vetted
                        If iZipLength Then
                            AppendBulletItemHTMLArrow("gold", "Zipper Length:  " & CStr(iZipLength) & " " & _
                                        udtGlobal.sUnits.ToLower & "s", sBodyText)
                        End If

                        If iFZipLength <> 0 Then
                            AppendBulletItemHTMLArrow("gold", "Front Zipper Length:  " & CStr(iFZipLength) & " " & _
                                        udtGlobal.sUnits.ToLower & "s", sBodyText)
                        End If
                        If iBZipLength <> 0 Then
                            AppendBulletItemHTMLArrow("gold", "Back Zipper Length:  " & CStr(iBZipLength) & " " & _
                                       udtGlobal.sUnits.ToLower & "s", sBodyText)
                        End If
                    End If

                    ' new code here to deal with the spacial convertible style
                    Select Case udtStyleText.LStyle

                        Case "Convertible"
                            ' The convertible style reuses iZipLength for the sum of the front and
                            ' back hemlines. This line prints whatever the zipper type is.
                            iZipLength = CInt((gdFHemline + gdBHemline) * udtGlobal.dUnits)
                            AppendBulletItemHTMLArrow("gold", "Two Separating Zippers - Length:  " & _
                                        CStr(iZipLength) & " " & _
                                        udtGlobal.sUnits.ToLower & "s", sBodyText)
                        Case "Sailor"
                            AppendBulletItemHTMLArrow("gold", "Buttons or snaps, as desired", sBodyText)
                    End Select

                Case 2   'overalls, lined jacket good versus stretch fabric
                    ' new code here to deal with the special overalls style but keep the sailor pants buttons also
                    Select Case udtStyleText.UStyle
                        Case "Overalls"
                            AppendBulletItemHTMLArrow("gold", "Buttons or snaps, as desired", sBodyText)
                            AppendBulletItemHTMLArrow("gold", "Button Size:  " & CStr(RoundNum( _
                                        udtSetting.ButtonWidth * udtGlobal.dUnits)) & " " & _
                                        udtGlobal.sUnits.ToLower & "s", sBodyText)
                            AppendBulletItemHTMLArrow("gold", "2 Bar fasteners or hook and loop tape for straps", sBodyText)
                        Case Else
                            If udtStyleText.LStyle = "Sailor" Then
                                AppendBulletItemHTMLArrow("gold", "Buttons or snaps, as desired", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow("gold", "Button Size:  " & CStr(RoundNum( _
                                        udtSetting.ButtonWidth * udtGlobal.dUnits)) & " " & _
                                        udtGlobal.sUnits.ToLower & "s", sBodyText)
                            End If
                    End Select



                ' Only type 12 sets code 3. The text refers to the swimwear elastic guide appended
                ' further down.
                Case 3
                    AppendBulletItemHTMLArrow("gold", "Swimwear elastic " & SetUnitTextPositions("3/8", "1") & _
                                    " wide.  See elastic cutting guide below for determining elastic lengths.", sBodyText)

                Case 4
                    AppendBulletItemHTMLArrow("gold", "Single fold bias tape (purchased or cut from fashion fabric) or grosgrain ribbon for elastic casing", sBodyText)
                    AppendBulletItemHTMLArrow("gold", "Elastic for peasant neckline", sBodyText)
            End Select

            ' This is printed inside the notions row after any code-specific lines, so waist
            ' elastic follows any zipper lines.
            If bShowElastic = True Then
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Imperial units give yards from the waist measurement in inches. For
                        ' example, WaistCir 27 gives 27 / 12 / 3 = 0.75 yds.
                        Dim dElasticLength As Double = RoundNum(udtMeas.WaistCir / 12 / 3)
                        AppendBulletItemHTMLArrow("gold", "Elastic:  " & CStr(dElasticLength) & " yds of " & udtSetting.WaistbandWidth & " ins wide elastic ", sBodyText)
                    Case 1
                        ' Metric units convert the waist measurement and the band width with the
                        ' unit factor and round both.
                        Dim dElasticLength As Double = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits)
                        AppendBulletItemHTMLArrow("gold", "Elastic:  " & CStr(dElasticLength) & " cms of " & CStr(RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits)) & " cms wide elastic ", sBodyText)
                End Select
            End If

            EndBulletListRowHTML(sBodyText)

        End If

        'this section added for fitting leotard guide to allow direct access to fitting leotard elastic length
        '  logic modified 4/26/23 to add condition to compute leotard sleeve elastic lengths.
        If giGarmentType = 1 Then
            If udtStyleText.UStyle = "Fitting Leotard" Then CutLeotardElastic(sBodyText)
        ElseIf giGarmentType = 5 Then
            ' Type 5 leotards get the elastic guide unless the leg style code is 4.
            If udtStyleText.UStyle = "Leotard" And udtStyle.LeotardLegStyle <> 4 Then
                CutLeotardElastic(sBodyText)
            End If
        ElseIf giGarmentType = 6 Then
            Select Case udtStyleText.LStyle
                Case "Bikinis", "Bloomers"
                    CutPantyElastic(sBodyText)
            End Select
        ElseIf giGarmentType = 12 Then
            Select Case udtStyleText.BodiceStyle
                Case "Tank", "Bandeau", "Cut Out", "Halter", "One Shoulder", "Spaghetti Strap", "Ballerina"
                    CutSwimwearElastic(sBodyText)
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Writes one bullet row of cut counts for the four fitting styles. The row is opened and
    ''' closed even when the style matches none of them, leaving an empty list.
    ''' </summary>
    Friend Sub GetPMCSlopersNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Fronts cut on the fold need 1 piece, while backs, sleeves and unfolded fronts need 2.
        Select Case udtStyleText.UStyle
            Case "Fitting Top"
                AppendBulletItemHTMLArrow(GetArrowColor, "Shirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Shirt Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Shirt Sleeve: Cut 2", sBodyText)

            Case "Fitting Leotard"
                AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Sleeve: Cut 2", sBodyText)
            Case "Fitting Pants"
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants Waistband: Cut 1", sBodyText)
            Case "Fitting Skirt"
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Waistband: Cut 1", sBodyText)

        End Select
        EndBulletListRowHTML(sBodyText)
    End Sub

End Module
