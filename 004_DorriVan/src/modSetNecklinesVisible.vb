' Keeps a garment designer's choices consistent when the front neckline, closures, yoke, darts or
' garment style change. It rewrites numeric codes in the shared style record (udtStyle), together
' with their display text in udtStyleText, and clears option flags in udtCount. It also hides or
' enables items in the first group of DevExpress ribbon galleries. Most gallery routines first
' switch off the items the current choices rule out, then pass the stored code through
' GetGalleryItemIndex and check that item. Where a current choice is ruled out, several routines
' move it to a fallback code: 1 ("Jewel" or "Single Breasted") or 0 ("No Collar" or "No Closure").
' A gallery routine checks the item for the code as it stands when it runs, so a code that another
' routine changes later is not reflected in that gallery until the routine runs again.
Imports DevExpress.XtraBars.Ribbon

Module modSetNecklinesVisible
    '''''''''''''''''''''''''''''''''
    Dim iIndex As Integer = 0
    ''' <summary>
    ''' Shared group handle. Before any use, each routine below points it at the first group of the
    ''' gallery it works on, so no call depends on what an earlier routine left here.
    ''' </summary>
    Dim GalleryGrp As New DevExpress.XtraBars.Ribbon.GalleryItemGroup
    ''' <summary>
    ''' ReadOnly and fixed at False, so every SetGalleryItemVisible call in this module passes
    ''' False. Nothing here passes True, so within these routines an item is only ever switched off,
    ''' never back on.
    ''' </summary>
    ReadOnly bVisible As Boolean = False
    '''''''''''''''''''''''''''''''''''''''
    Friend Sub SetNeckComponentCounts()
        'SetNeckComponentCounts - 10/14/23
        udtCount.CollarStyleline = False
        udtCount.CollarRollType = False
        udtCount.CollarShawlType = False
        udtCount.CollarLapelStyle = False
        ' Example: FNeckline 12 clears the UClosure, BClosure, BNeck and CollarStyle counts and
        ' leaves SleeveStyle as it was. FNeckline 15 clears only BNeck and CollarStyle.
        Select Case udtStyle.FNeckline
            Case 3, 18 'neck binding or bag 3-9-20-06
                udtCount.BNeck = False
            Case 15 'bateau necklines
                udtCount.BNeck = False
                udtCount.CollarStyle = False
            Case 10 'tuxedo front neckline has notch collar
                udtCount.BNeck = False
                udtCount.BClosure = False
                If udtStyle.CollarStyle = 18 Then 'notched collar
                    ' Lapel and roll options open only when the stored collar code is 18. With
                    ' code 19 or any other code, the tuxedo branch leaves all four collar-detail
                    ' flags False.
                    udtCount.CollarRollType = True
                    udtCount.CollarLapelStyle = True
                End If
            Case 11 'shawl front neck
                udtCount.BNeck = False
                udtCount.BClosure = False
                udtCount.CollarStyle = False
                ' Besides changing counts, this branch writes the style record itself: the collar
                ' code is forced to 20. The reset after the Select skips neckline 11, so the 20
                ' survives the call.
                udtStyle.CollarStyle = 20
                udtCount.CollarRollType = True
                udtCount.CollarShawlType = True
            Case 7, 8 'keyhole or scoop necklines
                udtCount.BNeck = False
            Case 14 ' diagonal closure has no outside closures
                udtCount.UClosure = False
                udtCount.BClosure = False
            Case 12, 13 'surplice and band closures have no collar or neck closures
                udtCount.UClosure = False
                udtCount.BClosure = False
                udtCount.BNeck = False
                udtCount.CollarStyle = False
            Case Else
                ' Fallback for any neckline code not listed above, for example 1, 2, 4, 5, 6 and
                ' 9. The collar style count comes from GetOptionCount only when the back neckline
                ' is 1; any other back neckline leaves no collar style to choose.
                If Not udtStyle.BNeckline = 1 Then
                    udtCount.CollarStyle = False
                Else
                    udtCount.CollarStyle = GetOptionCount("CollarStyle")
                End If
                ' These counts are reassigned from GetOptionCount rather than left as they were. A
                ' flag cleared by an earlier call with a different neckline is therefore
                ' recomputed when the neckline moves to one handled here.
                udtCount.UClosure = GetOptionCount("UClosure")
                udtCount.BClosure = GetOptionCount("BClosure")
                udtCount.BNeck = GetOptionCount("BNeck")
                udtCount.SleeveStyle = GetOptionCount("SleeveStyle")
        End Select
        ' This runs after the Select so the branches above still see the old collar code. The
        ' tuxedo (10) and shawl (11) collars are kept.
        If udtStyle.FNeckline <> 10 AndAlso udtStyle.FNeckline <> 11 Then
            udtStyle.CollarStyle = 0
            udtStyleText.CollarStyle = "No Collar"
        End If
        ' Checked last, so a back yoke overrides the BNeck value that Case Else just fetched from
        ' GetOptionCount. Placed above the Select, Case Else would overwrite it.
        If udtStyle.BYoke Then udtCount.BNeck = False 'Has no closure if yoked 3-9-20-06

    End Sub
    ''' <summary>
    ''' Hides front-neckline items that the garment style, front darts or front yoke rule out, and
    ''' moves some excluded current necklines to 1 (Jewel). It then trims the neck and closure
    ''' counts and checks the item for the resulting FNeckline. All blocks act on the same group, so
    ''' the hidden set is the union of every block that applies. For example, a Raglan with FDarts 1
    ''' hides 2, 7, 8 and 11 to 15, with 7 and 8 named by both blocks.
    ''' </summary>
    Friend Sub SetFrontNecklinesVisible()
        'SetFrontNecklinesVisible - 10/14/23
        GalleryGrp = galleryStyle.Gallery.Groups(0)
        ' Any exception inside the block jumps to the Catch and is reported through GeneralError
        ' with this method's name. That includes an index from GetGalleryItemIndex that Items
        ' rejects. Steps after the failing one, such as the count changes and the final Checked,
        ' are then skipped.
        Try
            ' Style names are compared as whole strings, so a style text matching none of these
            ' cases hides nothing here and leaves FNeckline untouched. Dress Shirt, Tail Coat,
            ' Peplum, the casual/oversized group and Cape only hide items; they never move the
            ' stored neckline.
            Select Case udtStyleText.UStyle
                Case "Dress Shirt"
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                Case "Tail Coat", "Peplum"
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag

                Case "Oversized Shirt", "Oversized", "Casual Shirt", "Casual", "Caftan"
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                Case "Classic Vest"
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible) 'band
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)  ' diagonal
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)  'surplice closure
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'Tunic Front
                    ' Only the two vests, Raglan and Leotard/Bodysuit reset the stored neckline.
                    ' When the current code is in the listed set, it becomes 1 with text "Jewel",
                    ' and ChangeDesignerFrontNeckDepth runs straight after so the neck depth
                    ' follows the new code. Example: a Classic Vest with FNeckline 12 leaves this
                    ' block with FNeckline 1.
                    Select Case udtStyle.FNeckline
                        Case 7, 12, 13 'keyhole, surplice 3/21/24
                            udtStyle.FNeckline = 1
                            udtStyleText.FNeckline = "Jewel"
                            ChangeDesignerFrontNeckDepth()
                    End Select
                Case "Formal Vest"
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) 'drop 3/21/24
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                    Select Case udtStyle.FNeckline
                        Case 7, 10, 12, 13, 14, 15 'drop 3/21/24
                            udtStyle.FNeckline = 1
                            udtStyleText.FNeckline = "Jewel"
                            ChangeDesignerFrontNeckDepth()
                    End Select
                Case "Cape"
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                Case "Raglan"
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    Select Case udtStyle.FNeckline
                        Case 2, 7, 8, 10, 12, 13, 14, 15
                            udtStyle.FNeckline = 1
                            udtStyleText.FNeckline = "Jewel"
                            ChangeDesignerFrontNeckDepth()
                    End Select
                Case "Leotard", "Bodysuit"
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)  'surplice 3/21/24
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)  'diagonal 3/21/24
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible) 'band 3/21/24
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                    Select Case udtStyle.FNeckline
                        Case 10, 11, 12, 13, 14, 15
                            udtStyle.FNeckline = 1
                            udtStyleText.FNeckline = "Jewel"
                            ChangeDesignerFrontNeckDepth()
                    End Select

            End Select

            ' Runs after the style block and reads FNeckline as that block left it. With FDarts 1,
            ' items 7 and 8 are hidden, and a neckline of 7 or 8 is moved to Jewel the same way as
            ' above. Other dart codes add nothing.
            Select Case udtStyle.FDarts
                Case 1 'french/princess 3-4-20-06
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    Select Case udtStyle.FNeckline
                        Case 7, 8
                            udtStyle.FNeckline = 1
                            udtStyleText.FNeckline = "Jewel"
                            ChangeDesignerFrontNeckDepth()
                    End Select
            End Select
            ' Yoke hiding applies only when FYoke is set, and only YokeSeam codes 1, 2, 3 and 5
            ' hide anything; any other seam code adds nothing. This block changes no style codes,
            ' only visibility.
            If udtStyle.FYoke Then
                ' Codes 3 and 2 hide the same items, except that only 3 also hides item 8. Codes 1
                ' and 5 share 15, 10 to 14 and 18, and differ only in 4 versus 3.
                Select Case udtStyle.YokeSeam
                    Case 3 'sloped
                        SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 6, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 9, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                    Case 2 'curved
                        SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 6, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 9, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                    Case 1 'flat
                        SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                    Case 5 'lowered, gathered, composite yokes not supported
                        SetGalleryItemVisible(GalleryGrp, 3, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                        SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'bag
                End Select
            End If

            ' These count changes use the neckline after any reset above. Example: a Raglan with
            ' FNeckline 14 was moved to 1, so the range below no longer clears its UClosure count.
            ' A Dress Shirt with FNeckline 14 keeps 14 and has its UClosure count cleared.
            Select Case udtStyle.FNeckline
                Case 3, 15
                    udtCount.BNeck = False
            End Select
            If udtStyle.BYoke Then udtCount.BNeck = False 'Has no closure if yoked 3-9-20-06
            Select Case udtStyle.FNeckline
                ' 10 To 14 is inclusive, covering 10, 11, 12, 13 and 14. Only the UClosure count
                ' changes here; the BClosure count is not touched.
                Case 10 To 14 'tuxedo/diagonal/surplice/band front - no outside closures 3-1-24
                    udtCount.UClosure = False
            End Select
            ' The stored neckline code goes through GetGalleryItemIndex, and the result of that
            ' call, not the code itself, is used as the Items position.
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.FNeckline)
            ' Checking is the last step, so it reflects any Jewel reset made earlier in this call.
            GalleryGrp.Items(iIndex).Checked = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Makes the closure, collar and back-neckline codes agree with the front neckline, writing
    ''' each numeric code together with its display text. There is no Try block, so an exception
    ''' propagates to the caller. Two passes run in order. The first Select forces the codes a
    ''' neckline requires. The second clears front closures 16, 10 and 12 unless their matching
    ''' neckline is set.
    ''' </summary>
    Friend Sub SetDesignerFrontNeckStyles()
        'SetDesignerFrontNeckStyles
        If udtStyle.BNeckline = 6 Then 'bodysuit can't have back zipper
            ' Back neckline 6 is cleared before the Select on every call, and only front necklines
            ' 7 and 8 set it again. After this routine, BNeckline is 6 only for those two
            ' necklines.
            udtStyle.BNeckline = 1
            udtStyleText.BNeckline = "Jewel"
        End If
        ' The collar is cleared before the Select for every neckline but tuxedo (10), so only
        ' tuxedo (10) and shawl (11) leave a collar code set. Every other neckline ends with no collar.
        If udtStyle.FNeckline <> 10 Then
            udtStyle.CollarStyle = 0
            udtStyleText.CollarStyle = "No Collar"
        End If
        ' Example: FNeckline 11 with UClosure 4 and BClosure 2 ends with collar 20 "Shawl",
        ' UClosure 1 "Single Breasted" and BClosure 0. Necklines 1, 2, 3, 4, 5, 6 and 9 change
        ' nothing in this Select.
        Select Case udtStyle.FNeckline
            Case 14
                'diagonal front neckline forces diagonal closure 3-4-20-06
                udtStyle.UClosure = 12
                udtStyle.LClosure = 12
                udtStyleText.UClosure = "Diagonal"
                udtStyleText.LClosure = "Diagonal"

            Case 7, 8 'keyhole and scoop neckline forces back neckline
                ' Keyhole and scoop set back neckline 6 after the reset above, so that reset never
                ' undoes it within one call.
                udtStyle.BNeckline = 6
            Case 10 'tuxedo neck forces notched of fixed depth and 2" button stance
                ' The collar clear above skips neckline 10, so the collar code from before this
                ' call reaches this test. Code 19 is kept; any other code becomes 18 "Notched".
                If Not udtStyle.CollarStyle = 19 Then
                    udtStyle.CollarStyle = 18
                    udtStyleText.CollarStyle = "Notched"
                End If
                ' Front closures 0, 4 and 5 become 1 "Single Breasted"; any other front closure
                ' code is kept. Both the tuxedo and shawl branches set the back closure to 0.
                Select Case udtStyle.UClosure
                    Case 0, 4, 5
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Single Breasted"
                End Select
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
            Case 11 'shawl collar forces closure
                udtStyle.CollarStyle = 20
                udtStyleText.CollarStyle = "Shawl"
                Select Case udtStyle.UClosure
                    Case 0, 4, 5
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Single Breasted"
                End Select
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
            Case 12 'surplice neck forces surplice closure 3/31/2024
                udtStyle.UClosure = 10
                udtStyleText.UClosure = "Surplice"
                udtStyle.LClosure = 10
                udtStyleText.LClosure = "Surplice"
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
            Case 13 'band neck forces band closure 3/31/2024
                udtStyle.UClosure = 16
                udtStyleText.UClosure = "Band"
                udtStyle.LClosure = 16
                udtStyleText.LClosure = "Band"
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
            Case 15 'bateau forces back closure 3/31/2024
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
            Case 18 'bag neck forces tunic attachment 3/31/2024
                ' Bag neck sets back neckline code 1 with text "Tunic" and sets both front and
                ' back closures to 0.
                udtStyle.BNeckline = 1
                udtStyleText.BNeckline = "Tunic"
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
        End Select

        ' Second pass: a front closure that belongs to one neckline is kept only with that
        ' neckline. The first Select already set 16, 10 or 12 for necklines 13, 12 and 14, so
        ' those pass here unchanged. Example: FNeckline 1 with UClosure 10 left from an earlier
        ' surplice choice ends with UClosure 1, LClosure 1 and BClosure 0. Afterwards, UClosure
        ' 16, 10 and 12 each appear only with neckline 13, 12 and 14 respectively.
        Select Case udtStyle.UClosure
            Case 16
                ' The empty Then keeps the band closure; all the work is in the Else.
                If udtStyle.FNeckline = 13 Then 'bands must have band necklines
                Else
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Single Breasted"
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"
                End If
            Case 10
                If udtStyle.FNeckline = 12 Then 'surplice closures must have surplice neckline 3/28/2024
                Else
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Single Breasted"
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"
                End If
            Case 12 'diagonal closure only with diagonal neckline 3/28/2024
                If udtStyle.FNeckline = 14 Then
                    'diagonal front neckline forces diagonal closure 3-4-20-06
                Else
                    ' For Leotard and Bodysuit the fallback is no front closure (0) instead of
                    ' single breasted. The lower closure still becomes 1 for every style.
                    Select Case udtStyleText.UStyle
                        Case "Leotard", "Bodysuit"
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                        Case Else
                            udtStyle.UClosure = 1
                            udtStyleText.UClosure = "Single Breasted"
                    End Select
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Hides front-closure items by garment style, then by front neckline, then item 14 unless
    ''' giGarmentType is 4, and finally checks the item for the stored UClosure. It changes no style
    ''' codes, so the checked item follows UClosure as other routines such as
    ''' SetDesignerFrontNeckStyles left it.
    ''' </summary>
    Friend Sub SetFrontClosuresVisible()
        'SetFrontClosuresVisible - 10/14/23
        GalleryGrp = galleryStyle.Gallery.Groups(0)
        Try
            ' Names must match exactly. Classic Vest, Overalls, Jeans and Formal Vest each hide
            ' items 0, 4 and 5; the first group hides only item 0.
            Select Case udtStyleText.UStyle
                Case "Dress Shirt", "Trench Coat", "Peplum", "Tail Coat"
                    SetGalleryItemVisible(GalleryGrp, 0, bVisible)
                Case "Classic Vest", "Overalls", "Jeans"
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 0, bVisible)
                Case "Formal Vest"
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 0, bVisible) 'single brested
            End Select
            ' Example: a Formal Vest with FNeckline 15 hides 0, 4 and 5 from the style block and
            ' 2, 4 and 5 from here, leaving 0, 2, 4 and 5 hidden.
            Select Case udtStyle.FNeckline
                Case 2, 5, 6, 8 'notch, jacket, covered, blouse
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                Case 15 'boatdeau neckline
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                Case 10, 11 'tuxedo and shawl
                    SetGalleryItemVisible(GalleryGrp, 0, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                ' Necklines 3, 4, 7 and 9 are listed but hide nothing here, and any unlisted code
                ' also hides nothing.
                Case 3, 4, 7, 9 'neckband, boat, keyhole, square, uses closure style 0, 1, or 2
            End Select

            ' Item 14 stays visible only when giGarmentType is 4; every other garment type hides
            ' it.
            If Not giGarmentType = 4 Then
                'vestee closure not available for blouses
                SetGalleryItemVisible(GalleryGrp, 14, bVisible)
            End If
            ' The stored front closure code is mapped through GetGalleryItemIndex and that item is
            ' checked. A failing lookup or index lands in the Catch and goes to GeneralError.
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.UClosure)
            GalleryGrp.Items(iIndex).Checked = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Hides back-closure items 2 and 4 by style, back neckline, back darts and back yoke. It
    ''' clears BClosure to 0 when its item was hidden, then checks the item for the resulting code.
    ''' There is no Try block, so a failing lookup or index propagates to the caller.
    ''' </summary>
    Friend Sub SetBackClosuresVisible()
        'SetBackClosuresVisible 10/14/23
        GalleryGrp = galleryStyle.Gallery.Groups(0)
        ' Only Raglan and Cape are filtered by style. Raglan hides item 4 only; Cape hides 4 and
        ' 2.
        Select Case udtStyleText.UStyle
            Case "Raglan"
                SetGalleryItemVisible(GalleryGrp, 4, bVisible) 'no open zipper
            Case "Cape"
                SetGalleryItemVisible(GalleryGrp, 4, bVisible) 'no open zipper
                SetGalleryItemVisible(GalleryGrp, 2, bVisible) 'no hook closure
        End Select

        ' Any back neckline other than 1 hides both 2 and 4, as does back dart code 4. A back yoke
        ' hides only 4.
        If Not udtStyle.BNeckline = 1 Then
            SetGalleryItemVisible(GalleryGrp, 4, bVisible)
            SetGalleryItemVisible(GalleryGrp, 2, bVisible)
        End If

        If udtStyle.BDarts = 4 Then
            SetGalleryItemVisible(GalleryGrp, 4, bVisible)
            SetGalleryItemVisible(GalleryGrp, 2, bVisible)
        End If
        If udtStyle.BYoke Then

            SetGalleryItemVisible(GalleryGrp, 4, bVisible)
        End If

        ' Back closures 2 and 4 are the only items hidden above. They are cleared to 0 when the
        ' conditions above hid them, so the value looked up below is never a hidden item.
        If (udtStyle.BClosure = 2 AndAlso (udtStyleText.UStyle = "Cape" OrElse
                Not udtStyle.BNeckline = 1 OrElse udtStyle.BDarts = 4)) OrElse
            (udtStyle.BClosure = 4 AndAlso (udtStyleText.UStyle = "Cape" OrElse
                udtStyleText.UStyle = "Raglan" OrElse Not udtStyle.BNeckline = 1 OrElse
                udtStyle.BDarts = 4 OrElse udtStyle.BYoke)) Then
            udtStyle.BClosure = 0
            udtStyleText.BClosure = "No Closure"
        End If

        ' Example: a Raglan with BClosure 2, BNeckline 1 and BDarts 3 keeps 2 and checks that
        ' item. The same Raglan with BClosure 4 is reset to 0 first, so the item for code 0 is
        ' checked.
        iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.BClosure)
        GalleryGrp.Items(iIndex).Checked = True
    End Sub
    ''' <summary>
    ''' Sets the lining choice on every call to code 1, "Facings Only", replacing any lining chosen
    ''' before. A lining choice is then allowed only for the listed styles with hem shape 1 or 4.
    ''' </summary>
    Friend Sub SetLiningsCount()
        'SetLiningsCount - 10/21/23
        udtCount.Linings = False
        udtStyle.Lining = 1
        udtStyleText.Lining = "Facings Only"
        Select Case udtStyleText.UStyle
            ' Whole-string match: "Classic" does not match "Classic Vest", so vests never open
            ' linings here. Example: a Blazer with HemShape 4 sets the Linings count True; a
            ' Blazer with HemShape 2 leaves it False.
            Case "Classic", "Box", "Panel", "Peplum", "Cape", "Dolman", "Kimono", "Trench Coat", "Blazer"
                Select Case udtStyle.HemShape
                    Case 1, 4
                        udtCount.Linings = True
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Enables or disables items 1 and 2 in the first group of galleryOptions3 from the lapel
    ''' style. Any lapel code except 3 enables them; code 3 disables them. The flag is passed both
    ''' ways, so unlike the visibility calls in this module, this call can turn items back on.
    ''' </summary>
    Friend Sub SetCollarNotchShapeEnabled()
        'SetCollarNotchShapeEnabled
        Dim bEnabled As Boolean = False
        If udtStyle.LapelStyle <> 3 Then
            bEnabled = True
        End If
        ' GalleryGrp now points at an option gallery. The galleryStyle routines reassign it before
        ' use, so this does not carry into them.
        GalleryGrp = galleryOptions3.Gallery.Groups(0)
        SetGalleryItemEnabled(GalleryGrp, 1, bEnabled)
        SetGalleryItemEnabled(GalleryGrp, 2, bEnabled)
    End Sub
    ''' <summary>
    ''' Items 1, 2 and 3 in the first group of galleryOptions2 are enabled only for shawl type 3 and
    ''' disabled for every other type, 0 included.
    ''' </summary>
    Friend Sub SetShawlCollarNotchesEnabled()
        'SetShawlNotchesEnabled
        Dim bEnabled As Boolean = False
        If udtStyle.ShawlType = 3 Then
            bEnabled = True
        End If
        GalleryGrp = galleryOptions2.Gallery.Groups(0)
        SetGalleryItemEnabled(GalleryGrp, 1, bEnabled)
        SetGalleryItemEnabled(GalleryGrp, 2, bEnabled)
        SetGalleryItemEnabled(GalleryGrp, 3, bEnabled)
    End Sub
    ''' <summary>
    ''' Hides collar-style items in the first group of galleryStyle, first by front neckline and
    ''' then by front and back closures. For some necklines it also rewrites the stored collar code.
    ''' It marks no item as checked. Each later block only adds to the hidden set, so an item hidden
    ''' by the neckline block stays hidden whatever the closure blocks decide.
    ''' </summary>
    Friend Sub SetCollarStylesVisible()
        Try
            'SetCollarStylesVisible - 7/15/2024
            GalleryGrp = galleryStyle.Gallery.Groups(0)
            ' Necklines with no case here, such as 8, 12 to 15 and 18, hide nothing in this block
            ' and keep their collar code; only the closure blocks below then apply.
            Select Case udtStyle.FNeckline
                Case 3 'neck band
                    ' Neck band forces collar 23 "Binding" before hiding, so the stored collar no
                    ' longer depends on the previous choice.
                    udtStyle.CollarStyle = 23
                    udtStyleText.CollarStyle = "Binding"
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) '-
                    ' Items 12 and 27 are hidden here only when there is a back closure. The
                    ' BClosure check after the closure Select hides the same two under the same
                    ' condition for every neckline.
                    If udtStyle.BClosure <> 0 Then
                        SetGalleryItemVisible(GalleryGrp, 12, bVisible) '-
                        SetGalleryItemVisible(GalleryGrp, 27, bVisible) '-
                    End If
                    SetGalleryItemVisible(GalleryGrp, 21, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible) '-
                Case 1 'jewel
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'tunic
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible)
                    ' For the four listed style names, jewel also hides 9, 10, 11 and 28.
                    Select Case udtStyleText.UStyle
                        Case "Classic Vest", "Tail Coat", "Peplum", "Trench Coat"
                            SetGalleryItemVisible(GalleryGrp, 9, bVisible)
                            SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                            SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                            SetGalleryItemVisible(GalleryGrp, 28, bVisible)
                    End Select
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible)
                    ' Jewel clears any stored collar in 13 to 16, 18 to 20 or 22 (ranges
                    ' inclusive) to 0 "No Collar". Example: collar 17 or 21 survives; collar 19
                    ' becomes 0.
                    Select Case udtStyle.CollarStyle
                        Case 13 To 16, 18 To 20, 22  ' face fabric or lapels
                            udtStyle.CollarStyle = 0
                            udtStyleText.CollarStyle = "No Collar"
                    End Select
                Case 2 'v neck
                    SetGalleryItemVisible(GalleryGrp, 23, bVisible) '6 -binding
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '1 -
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '3 - 9-10
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible) '- 28-11
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) '5 - 10-8
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible) '- 25-28
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-3
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible) '- 11-7
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'tunic
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible)
                Case 5, 6 ' yoke and composite
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) '9 - 9
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible) '- 28-7
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '1 - 1
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)  '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible) '11-28
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-7
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible) '- 11-3
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) 'tunic
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) '10 - 34-1
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                Case 4 'boatdeau
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) '1 - 1
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '---
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) '6  - 7
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) '6  - 7
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '11-28
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-1
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) '2 - 27-6
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 21, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible) '-
                Case 7 'keyhole
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) '1 - 1
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '---
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) '6  - 7
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) '9  - 9
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) '10 - 28-3
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '11-28
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) '5 - 7-13
                    SetGalleryItemVisible(GalleryGrp, 21, bVisible)
                Case 9 'SQUARE
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) '1 - 1
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '---
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) '6  - 7
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) '9  - 9
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '11-28
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-1
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible) '14 - 26-15
                    SetGalleryItemVisible(GalleryGrp, 21, bVisible) '12 - 1-9
                Case 10 'tuxedo
                    SetGalleryItemVisible(GalleryGrp, 0, bVisible) '0 - 0
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) '1 - 1
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '---
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) '6  - 7
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) '9  - 9
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '11-28
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-1
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 20, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible) '14 - 26-15
                    SetGalleryItemVisible(GalleryGrp, 21, bVisible) '12 - 1-9
                    SetGalleryItemVisible(GalleryGrp, 23, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible) '19 - 28-7
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible) '19 - 28-7
                    ' Tuxedo hides 19 only on a Raglan. It hides 20 in every style but never 18,
                    ' while shawl hides 18 and 19 and leaves 20.
                    If udtStyleText.UStyle = "Raglan" Then
                        SetGalleryItemVisible(GalleryGrp, 19, bVisible)
                    End If
                Case 11 'shawl
                    SetGalleryItemVisible(GalleryGrp, 0, bVisible) '0 - 0
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) '1 - 1
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '---
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) '6  - 7
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) '9  - 9
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) '10 - 28-3 3-21-24
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) '2 - 2
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '11-28
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-1
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 18, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 19, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 22, bVisible) '14 - 26-15
                    SetGalleryItemVisible(GalleryGrp, 21, bVisible) '12 - 1-9
                    SetGalleryItemVisible(GalleryGrp, 23, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 24, bVisible) '19 - 28-7
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible) '19 - 28-7
                    ' Shawl forces collar code 20 whatever code it held on entry.
                    udtStyle.CollarStyle = 20
            End Select
            ' Codes here are udtStyle.UClosure values. Any front closure other than 1 to 5 and 12
            ' hides nothing in this block.
            Select Case udtStyle.UClosure
                Case 12 'straight
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '3 - 9-10
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible) '- 28-11
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) '5 - 10-8
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible) '14 - 28-23
                    SetGalleryItemVisible(GalleryGrp, 26, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) '1 - 1
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible)
                Case 4, 5 'oblique/check
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '3 - 9-10
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible) '- 28-11
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4 - 4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) '5 - 10-8
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) '5 - 10-8
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-1
                    SetGalleryItemVisible(GalleryGrp, 27, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible) '5 - 10-8
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible) '5 - 10-8
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible) '14 - 28-23
                Case 2 '9-14-18
                    SetGalleryItemVisible(GalleryGrp, 23, bVisible) '6 -binding
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '3 - 9-10
                    SetGalleryItemVisible(GalleryGrp, 29, bVisible) '- 28-11
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) '5 - 10-8
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '9
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 31, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 32, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 33, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 34, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 16, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible)
                Case 1 'overlap
                    SetGalleryItemVisible(GalleryGrp, 23, bVisible) '6 -binding
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '3 - 9-10
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4  - 4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible) '5 - 10-11
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible) '14 - 28-23
                Case 3 'full front
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) '3 - 9-10
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4
                    SetGalleryItemVisible(GalleryGrp, 28, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible) '-
                    SetGalleryItemVisible(GalleryGrp, 25, bVisible) '14 - 28-23
            End Select
            ' Any front closure except 1 and 2, 0 included, hides item 26; with no back closure it
            ' also hides 5 and 35. Example: UClosure 3 with BClosure 0 hides 26, 5 and 35;
            ' UClosure 3 with BClosure 2 hides only 26 here.
            If udtStyle.UClosure <> 1 And udtStyle.UClosure <> 2 Then
                SetGalleryItemVisible(GalleryGrp, 26, bVisible)
                If udtStyle.BClosure = 0 Then
                    ' no open zipper with side closure
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 35, bVisible)
                End If
            End If
            ' A back closure of any code but 0 hides 12 and 27; code 3 additionally hides 23.
            If udtStyle.BClosure <> 0 Then
                SetGalleryItemVisible(GalleryGrp, 12, bVisible) '7 - 27-1
                SetGalleryItemVisible(GalleryGrp, 27, bVisible) '-
            End If
            If udtStyle.BClosure = 3 Then
                SetGalleryItemVisible(GalleryGrp, 23, bVisible) '6 -binding
            End If
            ' Not binds tighter than And, and And tighter than Or. The test therefore reads:
            ' garment type 5, or a front closure other than 0 and 7 together with any back
            ' closure. Example: UClosure 1, BClosure 2 and giGarmentType 3 hides 9, 10, 28, 25 and
            ' 15. UClosure 7 with the same back closure hides them only when giGarmentType is 5.
            If giGarmentType = 5 Or (Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 7 And Not udtStyle.BClosure = 0) Then
                ' blouses that button in front don't have overlaps or removable fronts and panels that fasten on their own don't have overlap either.
                SetGalleryItemVisible(GalleryGrp, 9, bVisible) '3 - 9-10
                SetGalleryItemVisible(GalleryGrp, 10, bVisible) '4  - 4
                SetGalleryItemVisible(GalleryGrp, 28, bVisible) '-
                SetGalleryItemVisible(GalleryGrp, 25, bVisible) '14 - 28-23
                SetGalleryItemVisible(GalleryGrp, 15, bVisible) '-
            End If

            ' A front yoke hides 10, 28 and 25 regardless of neckline or closure.
            If udtStyle.FYoke Then
                ' centerfront line of yoked garments has no seamline because it is on fold or buttons don't allow overlap
                SetGalleryItemVisible(GalleryGrp, 10, bVisible) '-
                SetGalleryItemVisible(GalleryGrp, 28, bVisible) '-
                SetGalleryItemVisible(GalleryGrp, 25, bVisible)
            End If

        Catch ex As Exception
            ' Errors from any step in the Try go to GeneralError under this method's name. Collar
            ' codes and visibility changed before the failure stay as they were set.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
