' Adjusts the ribbon style gallery for jumpsuit garments according to the current navigation step
' held in gsCurrentNav. SetJumpsuitStylesVisible is the entry point: it calls SetGarmentArmType,
' then either handles a step inline or hands it to a helper. Each handler follows the same order.
' It takes group 0 of galleryStyle, passes False to SetGalleryItemVisible for items that do not
' fit the current udtStyleText.UStyle, resets a stored udtStyle value that falls in that set, and
' then checks the gallery item that matches the stored value. The handlers share the module fields
' GalleryGrp and iIndex, and every handler reassigns them before using them.
Imports System.Reflection
Imports DevExpress.XtraBars.Ribbon

Module modSetJumpsuitStylesVisible

    ''' <summary>
    ''' ReadOnly and False, so every SetGalleryItemVisible call in this module passes False.
    ''' </summary>
    Private ReadOnly bVisible As Boolean = False
    ''' <summary>
    ''' Shared scratch value holding the result of the latest GetGalleryItemIndex lookup; it is
    ''' overwritten before each use.
    ''' </summary>
    Private iIndex As Integer = 0
    ''' <summary>
    ''' The new group set here is replaced by galleryStyle.Gallery.Groups(0) before any handler
    ''' reads it.
    ''' </summary>
    Private GalleryGrp As New GalleryItemGroup

    ''' <summary>
    ''' SetGarmentArmType runs on every call before the branch. Any exception from the helpers it
    ''' reaches, or from the code inline here, is reported through GeneralError and not rethrown.
    ''' </summary>
    Friend Sub SetJumpsuitStylesVisible()


        Try

            SetGarmentArmType()

            ' Step names not listed here do nothing beyond the SetGarmentArmType call above.
            Select Case gsCurrentNav
                Case "Front Darts"
                    SetFrontDartsVisible()


                Case "Back Darts"
                    SetBackDartsVisible()


                Case "Number Front Torso Darts"
                    GalleryGrp = galleryStyle.Gallery.Groups(0)
                    ' FDarts values 1 to 4 pass item 2 to SetGalleryItemVisible; any other value
                    ' leaves the gallery unchanged. No item is checked on this step.
                    Select Case udtStyle.FDarts
                        Case 1, 2, 3, 4
                            SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                        Case Else
                    End Select

                Case "Number Back Torso Darts"
                    GalleryGrp = galleryStyle.Gallery.Groups(0)

                    ' Only BDarts values 5 and 6 affect item 2.
                    Select Case udtStyle.BDarts
                        Case 5, 6
                            SetGalleryItemVisible(GalleryGrp, 2, bVisible)

                        Case Else
                    End Select


                Case "Front Neckline"
                    SetJumpsuitFrontNecklinesVisible()


                Case "Front Closure"
                    SetJumpsuitFrontClosuresVisible()


                Case "Back Closure"
                    SetJumpsuitBackClosuresVisible()

                Case "Pant Leg Style"

                    ' Only "Bodysuit" changes the gallery here; any other UStyle leaves the pant
                    ' leg items as they are.
                    Select Case udtStyleText.UStyle
                        Case "Bodysuit"
                            GalleryGrp = galleryStyle.Gallery.Groups(0)
                            SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                            SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                            SetGalleryItemVisible(GalleryGrp, 4, bVisible)

                            ' Leg styles 2, 4 and 5 are reset to 1 ("Slim Cut") with the text
                            ' field kept in step. Only after that is the item checked.
                            Select Case udtStyle.PantLegStyle
                                Case 2, 4, 5

                                    udtStyle.PantLegStyle = 1
                                    udtStyleText.PantLegStyle = "Slim Cut"

                                    ' The lookup uses the reset value 1, so the item checked is
                                    ' the one for 1 and never 2, 4 or 5.
                                    iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.PantLegStyle)
                                    GalleryGrp.Items.Item(iIndex).Checked = True


                                Case Else
                            End Select
                        Case Else
                    End Select

                Case "SleeveStyle"
                    SetSleeveStylesVisible()

                Case "CollarStyle"
                    SetCollarStylesVisible()

                ' No items are passed False here. The item matching LPocket is simply checked.
                Case "IntegratedPocket"
                    GalleryGrp = galleryStyle.Gallery.Groups(0)
                    iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.LPocket)

                    GalleryGrp.Items.Item(iIndex).Checked = True


                Case Else
            End Select

        Catch ex As Exception
            ' The exception is swallowed once it has been reported, so any steps after the failing
            ' line are skipped.
            Dim currentMethodName As String = MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This assignment sits outside the Try, so a failure in it goes to the caller's handler and
    ''' not to this method's.
    ''' </summary>
    Friend Sub SetJumpsuitFrontNecklinesVisible()

        GalleryGrp = galleryStyle.Gallery.Groups(0)
        Try
            Select Case udtStyleText.UStyle
                Case "Oversized"
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    ' The reset keeps the neckline off the items just passed False. For example,
                    ' Oversized with FNeckline 8 becomes 1/"Jewel" before the check below.
                    Select Case (udtStyle.FNeckline)
                        Case 7, 8, 14, 15
                            udtStyle.FNeckline = 1
                            udtStyleText.FNeckline = "Jewel"
                        Case Else
                    End Select


                Case "Leotard", "Bodysuit"

                    SetGalleryItemVisible(GalleryGrp, 10, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)

                    Select Case (udtStyle.FNeckline)
                        Case 10, 11, 12, 13, 15, 14
                            udtStyle.FNeckline = 1
                            udtStyleText.FNeckline = "Jewel"
                        Case Else
                    End Select

                Case "Raglan"
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 13, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 15, bVisible)


                    ' Raglan resets unconditionally, so even a neckline outside the listed items
                    ' (say 3) becomes 1.
                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Jewel"
                Case Else
            End Select

            ' The check runs after any reset, so it always uses the final FNeckline value.
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.FNeckline)
            GalleryGrp.Items(iIndex).Checked = True

            ' These BNeck and UClosure rules only ever set False. A True value left by earlier
            ' code is kept unless a case here matches.
            Select Case udtStyle.FNeckline
                Case 3, 15
                    udtCount.BNeck = False
                Case Else
            End Select


            If udtStyle.BYoke Then
                udtCount.BNeck = False
            End If

            ' Leotard, Bodysuit and Raglan have already moved 10 to 14 to 1, so this branch can
            ' only fire for other styles, for example Oversized with neckline 10 to 13.
            Select Case udtStyle.FNeckline
                Case 10, 11, 12, 13, 14
                    udtCount.UClosure = False
                Case Else
            End Select
        Catch ex As Exception
            Dim currentMethodName As String = MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        End Try


    End Sub


    Friend Sub SetJumpsuitFrontClosuresVisible()

        GalleryGrp = galleryStyle.Gallery.Groups(0)

        ' Item 14 is passed False for every style, before the Try.
        SetGalleryItemVisible(GalleryGrp, 14, bVisible)
        Try

            ' The style rules and the neckline rules below add up. For example, Leotard with
            ' neckline 15 passes items 1, 2, 4, 5 and 14.
            Select Case (udtStyleText.UStyle)
                Case "Overalls"
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                Case "Leotard"
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)

                Case Else
            End Select

            Select Case udtStyle.FNeckline
                Case 2, 5, 6, 8
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)


                Case 15
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                Case 10, 11
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                ' Necklines 3, 4, 7 and 9 add no items, exactly as the Else branch does.
                Case 3, 4, 7, 9
                Case Else
            End Select

            ' This method never changes UClosure, so the checked item follows the stored value
            ' whatever was passed False above.
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.UClosure)
            GalleryGrp.Items(iIndex).Checked = True


        Catch ex As Exception
            Dim currentMethodName As String = MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        End Try

    End Sub

    Friend Sub SetJumpsuitBackClosuresVisible()
        Try
            GalleryGrp = galleryStyle.Gallery.Groups(0)

            ' Items 3 and 4 are always passed False; item 2 is passed False only when BNeckline is
            ' not 1.
            SetGalleryItemVisible(GalleryGrp, 4, bVisible)
            SetGalleryItemVisible(GalleryGrp, 3, bVisible)

            If udtStyle.BNeckline <> 1 Then
                SetGalleryItemVisible(GalleryGrp, 2, bVisible)

            End If

            ' The reset to 0 happens whatever BNeckline is. With BNeckline 1 and BClosure 2, item
            ' 2 stays as it was, but the value still becomes 0.
            If udtStyle.BClosure = 2 Or udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"

            End If

            ' After the reset BClosure is 0, 1 or an untouched value of 5 or above, and the item
            ' found for it is checked.
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.BClosure)
            GalleryGrp.Items(iIndex).Checked = True


        Catch ex As Exception
            Dim currentMethodName As String = MethodBase.GetCurrentMethod().Name


            GeneralError(currentMethodName, ex)
        End Try

    End Sub


End Module
