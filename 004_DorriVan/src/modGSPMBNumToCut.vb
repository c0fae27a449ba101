' Builds the PMB guide sheet as HTML text. It picks routines by the global garment type, and for
' historic garments by the style's collection name, to write construction steps, patterns to cut
' and notions. Every routine appends to the same ByRef string, so the order of calls sets the
' order of sections on the page. GetPMBNotions reads the shared style, measurement and setting
' records to choose closures and elastic. It converts lengths with udtGlobal.dUnits and writes a
' front Notions block followed by a Back Notions block.
Partial Module modGSPMBNumToCut
    ''' <summary>
    ''' Column span passed to CreateBulletListRowHTML when the front and back notion lists are
    ''' opened.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
#Region "PMB Guide Sheet Arrays"

    ''' <summary>
    ''' In each branch the fill routine runs before the steps routine that writes into sBodyText.
    ''' Fit and accessories garments use a single routine that takes the text directly. A garment
    ''' type not listed here adds nothing.
    ''' </summary>
    Friend Sub FillGSPMBArrays(ByRef sBodyText As String)
        Select Case giGarmentType
            Case gtPMBFit
                Call PMBFitGarmentGuide(sBodyText)
            Case gtPMBBlouses, gtPMBToppers, gtPMBPantSuits, gtPMBDresses, gtPMBEvening
                Call FillTopStepsArray()
                Call SheathGuideSheetSteps(sBodyText)
            Case gtPMBPants
                Call FillPantsStepsArray()
                Call PantGuideSheetSteps(sBodyText)
            Case gtPMBSkirts
                Call FillSkirtsStepsArray()
                Call SkirtGuideSheetSteps(sBodyText)
            Case gtPMBAccessories
                Call PMBAccessoriesGarmentGuide(sBodyText)
            Case gtPMBHistoric
                ' Only the PMB03 and PMB04 fill routines also get the text. An unmatched
                ' collection name skips the fill step, but HistoricGuideSheetSteps still runs.
                Select Case udtStyle.CollectionName
                    Case "PMB01"
                        Call FillHistoricPMB01StepsArray()
                    Case "PMB02"
                        Call FillHistoricPMB02StepsArray()
                    Case "PMB03"
                        Call FillHistoricPMB03StepsArray(sBodyText)
                    Case "PMB04"
                        Call FillHistoricPMB04StepsArray(sBodyText)
                End Select
                Call HistoricGuideSheetSteps(sBodyText)
            Case gtPMB05
                Call FillPMB05Arrays()
                Call PMB05GuideSheetSteps(sBodyText)
            Case gtPMB06
                Call FillPMB06Arrays()
                Call PMB06GuideSheetSteps(sBodyText)
            Case gtPMB07
                Call FillPMB07Arrays()
                Call PMB07GuideSheetSteps(sBodyText)
            Case gtPMB08
                Call FillPMB08Arrays()
                Call PMB08GuideSheetSteps(sBodyText)
        End Select
    End Sub


#End Region

#Region "Get PMB Num To Cut"
    ''' <summary>
    ''' Adds output only when ProgramFlag is gtPMB; gtPMBTest and any other flag leave sBodyText
    ''' unchanged. Numbered PMB types and historic collections have their own routines. Every other
    ''' garment type goes through the shared cut list and then GetPMBNotions.
    ''' </summary>
    Friend Sub GetPMBNumToCut(ByRef sBodyText As String)
        Select Case udtGlobal.ProgramFlag
            Case gtPMB
                Select Case giGarmentType
                    Case gtPMB05
                        Call GetPMB05NumToCut(sBodyText)
                    Case gtPMB06
                        Call GetPMB06NumToCut(sBodyText)
                    Case gtPMB07
                        Call GetPMB07NumToCut(sBodyText)
                    Case gtPMB08
                        Call GetPMB08NumToCut(sBodyText)
                    Case gtPMBHistoric
                        Select Case udtStyle.CollectionName
                            Case "PMB01"
                                Call HistoricGetPMB01NumToCut(sBodyText)
                            Case "PMB02"
                                Call HistoricGetPMB02NumToCut(sBodyText)
                            Case "PMB03"
                                Call HistoricGetPMB03NumToCut(sBodyText)
                            Case "PMB04"
                                Call HistoricGetPMB04NumToCut(sBodyText)
                        End Select
                        ' Runs for every historic garment, even when the collection name matched
                        ' none of the cases above.
                        Call HistoricGetNotions(sBodyText)
                    Case Else
                        Call GetNumToCut(sBodyText)
                        Call GetPMBNotions(sBodyText)
                End Select
            Case gtPMBTest
        End Select
    End Sub
    ''' <summary>
    ''' The divider and the "Patterns to Cut" heading are written before the type check, so an
    ''' unmatched garment type leaves a heading with no list under it.
    ''' </summary>
    Private Sub GetNumToCut(ByRef sBodyText As String)
        Call InsertImageDivider()
        Call InsertGSHeadingHTML("Patterns to Cut", sBodyText)
        Select Case giGarmentType
            Case gtPMBFit
                Call GetPMBSlopersNumToCut(sBodyText)
            Case gtPMBDresses
                Call GetPMBDressesNumToCut(sBodyText)
            Case gtPMBBlouses
                Call GetPMBBlousesNumToCut(sBodyText)
            Case gtPMBToppers
                Call GetPMBJacketsNumToCut(sBodyText)
            Case gtPMBPantSuits
                Call GetPMBSheathsNumToCut(sBodyText)
            Case gtPMBEvening
                Call GetPMBJumpsuitsNumToCut(sBodyText)
            Case gtPMBPants
                Call GetPMBPantsNumToCut(sBodyText)
            Case gtPMBSkirts
                Call GetPMBSkirtsNumToCut(sBodyText)
            Case gtPMBAccessories
                Call GetPMBAccessoriesNumToCut(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Works out a front notion kind, iFNotions, and a back kind, iBNotions: 1 is a zipper, 2
    ''' buttons, 3 lacing and 4 a peasant casing. It also works out zipper lengths, each rounded
    ''' with CInt to a whole number in display units. Every local starts at 0 or False, so a branch
    ''' that sets nothing produces no output.
    ''' </summary>
    Friend Sub GetPMBNotions(ByRef sBodyText As String)
        Dim iFNotions As Integer
        Dim iBNotions As Integer
        Dim iCenterBack As Integer
        Dim bElastic As Boolean
        Dim dElastic As Double
        Dim iFHipZip As Integer
        Dim iBHipZip As Integer
        Select Case giGarmentType
            Case gtPMBFit
                Select Case udtStyleText.UStyle
                    Case "Fitting Dress", "Bodice Sloper", "Strapless Bodice", "Strapless Fitting Dress"
                        ' Back zipper runs from the centre back length down to hip depth. For
                        ' example, Cb 16 and HipDepth 8 with dUnits 1 give 24.
                        iBHipZip = CInt((udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits)
                    Case "Fitting Pants", "Fitting Skirt"
                        iFHipZip = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                End Select
                ' Fit garments always open the Back Notions block. iFNotions stays 0 and bElastic
                ' stays False, so the front block never opens for them.
                iBNotions = 1
            Case gtPMBBlouses, gtPMBDresses, gtPMBToppers, gtPMBPantSuits, gtPMBEvening
                Select Case udtStyleText.UStyle
                    Case "Bustier", "Victorian"
                        iFNotions = 3
                    Case Else
                        Select Case udtStyle.UClosure
                            Case gtZipper
                                ' Centre front length less the neck depth, plus hip depth. The
                                ' result is printed under the "Front Zipper Length" label.
                                iCenterBack = CInt((udtMeas.Cf - udtSetting.FNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                                iFNotions = 1
                            ' Code 1 matches the zipper case above. The codes listed here,
                            ' together with gtButtonsLeft, mean a buttoned closure.
                            Case gtButtonsLeft, 2, 4, 5
                                iFNotions = 2
                            Case Else
                                iFNotions = 0
                        End Select
                        ' Back closure 1 gives a back zipper length and code 3 gives buttons. Any
                        ' other value leaves iBNotions at 0, so no back block is written.
                        Select Case udtStyle.BClosure
                            Case 1
                                iBHipZip = CInt((udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                                iBNotions = 1
                            Case 3
                                iBNotions = 2
                        End Select

                End Select
                ' This check runs after the closure choice and overrides it. Peasant styles
                ' therefore list a casing and elastic instead of a front closure, while their back
                ' notions still follow BClosure.
                Select Case udtStyleText.UStyle
                    Case "Peasant", "Empire Peasant"
                        iFNotions = 4
                End Select
            Case gtPMBPants
                ' Each closure subtracts a different drop from hip depth: CfDrop for zipper and
                ' code 8, SsDrop for hook, and CbDrop for code 6. For example, HipDepth 8 and
                ' CfDrop 1 with dUnits 1 give a 7 zipper.
                Select Case udtStyle.LClosure
                    Case gtZipper, 8
                        iFHipZip = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                        iFNotions = 1
                    Case gtHook
                        iFHipZip = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iFNotions = 1
                    Case 6
                        iFHipZip = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        iFNotions = 1
                    Case Else
                        If udtStyleText.LStyle = "Sailor" Then
                            iFNotions = 2
                        Else
                            iFNotions = 0
                        End If
                End Select
                ' Waist codes 3, 4, 5 and 100 need elastic, except for Dojo Pants, where bElastic
                ' stays False.
                Select Case udtStyle.LWaist
                    Case 3, 4, 5, 100
                        If udtStyleText.LStyle <> "Dojo Pants" Then
                            bElastic = True
                        End If
                    Case Else
                        bElastic = False
                End Select
            ' Skirts and gtPMB06 share these rules. Sarong and Paper Bag styles list no zipper
            ' even when the closure is a zipper or code 6.
            Case gtPMBSkirts, gtPMB06
                Select Case udtStyle.LClosure
                    Case gtButtonsLeft
                        iFNotions = 2
                    Case gtZipper
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iFNotions = 0
                            Case Else
                                iFHipZip = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                                iFNotions = 1
                        End Select
                    Case gtHook
                        iFHipZip = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iFNotions = 1
                    Case 6
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iFNotions = 0
                            Case Else
                                iFHipZip = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                                iFNotions = 1
                        End Select
                    Case Else
                        iFNotions = 0
                End Select

                Select Case udtStyle.LWaist
                    Case 3, 4, 5, 100
                        bElastic = True
                    Case Else
                        bElastic = False
                End Select
        End Select
        ' The elastic line sits inside this block, so the block also opens when elastic is
        ' needed, even if iFNotions is 0.
        If iFNotions > 0 OrElse bElastic Then
            Call InsertImageDivider()
            Call InsertGSHeadingHTML("Notions", sBodyText)
            Call CreateBulletListRowHTML(sColSpan, sBodyText)
            Select Case iFNotions
                Case 1
                    ' Zipper type 3 replaces the computed lengths with a measure-the-seam
                    ' instruction. Pants and skirts skip the extra hip-depth advice.
                    If udtSetting.ZipperType = 3 Then
                        Call AppendBulletItemHTMLArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        Select Case giGarmentType
                            Case gtPMBPants, gtPMBSkirts
                            Case Else
                                Call AppendBulletItemHTMLArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
                        End Select
                    Else
                        ' Each length prints only when it is nonzero, so a length that rounds to 0
                        ' is left out.
                        If iFHipZip <> 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Zipper Length:  " & CStr(iFHipZip) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                        If iCenterBack <> 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Front Zipper Length:  " & CStr(iCenterBack) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                        ' The back zipper appears in the front block only when no Back Notions
                        ' block will list it.
                        If iBHipZip <> 0 AndAlso iBNotions = 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Back Zipper Length:  " & CStr(iBHipZip) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                    End If
                    Select Case udtStyleText.LStyle
                        Case "Convertible"
                            ' Reuses iFHipZip for the sum of the two hemlines. For example, 20 and
                            ' 21 with dUnits 1 give 41 for each separating zipper.
                            iFHipZip = CInt((gdFHemline + gdBHemline) * udtGlobal.dUnits)
                            Call AppendBulletItemHTMLArrow("gold", "Two separating zippers: Length:  " & CStr(iFHipZip) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        Case "Sailor"
                            Call AppendBulletItemHTMLArrow("gold", "Buttons or snaps, as desired", sBodyText)
                    End Select
                Case 2
                    ' Overalls list buttons, the button size and strap fasteners. Sailor lists
                    ' buttons or snaps with no size; any other style gets only the button size.
                    Select Case udtStyleText.UStyle
                        Case "Overalls"
                            Call AppendBulletItemHTMLArrow("gold", "Buttons or snaps, as desired", sBodyText)
                            Call AppendBulletItemHTMLArrow("gold", "Button Size:  " & CStr(RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits)) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                            Call AppendBulletItemHTMLArrow("gold", "2 Bar fasteners or hook and loop tape for straps", sBodyText)
                        Case Else
                            If udtStyleText.LStyle = "Sailor" Then
                                Call AppendBulletItemHTMLArrow("gold", "Buttons or snaps, as desired", sBodyText)
                            Else
                                Call AppendBulletItemHTMLArrow("gold", "Button Size:  " & CStr(RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits)) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                            End If

                    End Select
                Case 3
                    Call AppendBulletItemHTMLArrow("gold", "Separating zipper or hook and eye tape or grommets and cording for lacing", sBodyText)
                Case 4
                    Call AppendBulletItemHTMLArrow("gold", "Single fold bias tape (purchased or cut from fashion fabric) or grosgrain ribbon for elastic casing", sBodyText)
                    Call AppendBulletItemHTMLArrow("gold", "Elastic for peasant neckline", sBodyText)
            End Select
            ' With iUnits 0, the waist in inches is divided by 12 and by 3 to get yards: a 30
            ' waist gives 0.833 before RoundNum. With iUnits 1, the waist is converted by dUnits
            ' and shown in centimetres. Any other iUnits value lists no elastic.
            If bElastic Then
                Select Case udtGlobal.iUnits
                    Case 0
                        dElastic = RoundNum(udtMeas.WaistCir / 12 / 3)
                        Call AppendBulletItemHTMLArrow("gold", "Elastic:  " & CStr(dElastic) & " yds of " & CStr(udtSetting.WaistbandWidth) & " ins wide elastic ", sBodyText)
                    Case 1
                        dElastic = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits)
                        Call AppendBulletItemHTMLArrow("gold", "Elastic:  " & CStr(dElastic) & " cms of " & CStr(RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits)) & " cms wide elastic ", sBodyText)
                End Select

            End If
            Call EndBulletListRowHTML(sBodyText)
        End If
        ' This block is written with no divider of its own. For fit pants and skirts, the front
        ' hip zipper length set above is printed here, because iBNotions is 1 for every fit
        ' garment.
        If iBNotions > 0 Then
            Call InsertGSHeadingHTML("Back Notions", sBodyText)
            Call CreateBulletListRowHTML(sColSpan, sBodyText)
            Select Case iBNotions
                Case 1
                    If iFHipZip <> 0 Then
                        Call AppendBulletItemHTMLArrow("gold", "Zipper Length:  " & CStr(iFHipZip) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                    End If
                    If iBHipZip <> 0 Then
                        Call AppendBulletItemHTMLArrow("gold", "Back Zipper Length:  " & CStr(iBHipZip) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                    End If
                Case 2
                    Call AppendBulletItemHTMLArrow("gold", "Button Size:  " & CStr(RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits)) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                Case 3
                    Call AppendBulletItemHTMLArrow("gold", "Separating zipper or hook and eye tape or grommets and cording for lacing", sBodyText)
            End Select
            Call EndBulletListRowHTML(sBodyText)
        End If
    End Sub

#End Region

End Module
