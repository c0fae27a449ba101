Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.Utils

Module modSetSleevesVisible

    ''' <summary>
    ''' Always False, so every call here that passes it hides a gallery item. It is used by the
    ''' routines that have no local copy.
    ''' </summary>
    Private ReadOnly bVisible As Boolean = False
    ''' <summary>
    ''' Shared by all routines in this module. Each one reloads it from the first gallery group
    ''' before use.
    ''' </summary>
    Private GalleryGrp As New GalleryItemGroup

    ''' <summary>
    ''' Returns every sleeve option to its default. Each numeric code is set together with its
    ''' display text, so the two stay paired, for example length 4 with "Wrist".
    ''' </summary>
    Friend Sub ResetSleeveSettings()
        ' Sleeve settings
        udtStyle.SleeveCuff = 0
        udtStyle.SleevePlacket = 0
        udtStyle.SleeveHemShape = 1
        udtStyle.SleeveGodetStyle = 1
        udtStyle.SleevePleat = 1
        udtStyle.SleeveSeam = 1
        udtStyle.RaglanStyle = 1
        udtStyle.SleeveLenOption = 4
        ' Set the default text decriptions
        udtStyleText.SleeveLenOption = "Wrist"
        udtStyleText.SleeveCuff = "No Cuff"
        udtStyleText.SleeveGodetStyle = "Triangle"
        udtStyleText.SleevePlacket = "No Placket"
        udtStyleText.SleeveHemShape = "Straight"
        udtStyleText.SleeveSeam = "Tapered"
        udtStyleText.SleevePleat = "Vertical"
        udtStyleText.RaglanStyle = "One Piece"
    End Sub

    ''' <summary>
    ''' Sets which sleeve parts apply to the current sleeve style. Styles missing from a list below,
    ''' such as 100 in the last one, leave those flags as they were.
    ''' </summary>
    Friend Sub SetSleeveComponentCounts()
        Try
            Select Case udtStyle.SleeveStyle
                Case 2, 11, 12, 13
                    udtCount.SleeveDetachable = True
                Case Else
                    udtCount.SleeveDetachable = False
            End Select

            ' Style 100 is included only here and in the cuff list, not in the part lists below.
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 4, 5, 8, 9, 10, 11, 12, 14, 17, 18, 100
                    udtCount.SleeveGusset = True
                Case Else
                    udtCount.SleeveGusset = False
            End Select

            ' SleevePlacket is set only by some branches. In the others it keeps its earlier
            ' value.
            Select Case udtStyle.SleeveStyle
                Case 0, 1, 6, 7, 9, 15  ' No Sleeve, Bodice, Cap, Short and Wing Sleeves
                    udtCount.SleeveCuff = False
                    udtCount.SleeveLenOption = False
                    udtCount.SleeveHemShape = False
                    udtCount.SleeveSeam = False
                    udtCount.SleevePlacket = False
                Case 2, 8 ' Utility Sleeve
                    udtCount.SleeveCuff = True
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = True
                    udtCount.SleeveSeam = True
                Case 17 ' Bishop Sleeve
                    udtCount.SleeveCuff = True
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = False
                    udtCount.SleeveSeam = True
                Case 4, 5, 13, 16, 18  ' Straight Sleeve
                    udtCount.SleeveCuff = True
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = False
                    udtCount.SleeveSeam = False
                Case 3 ' Elbow Sleeve
                    udtCount.SleeveCuff = False
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = False
                    udtCount.SleeveSeam = False
                Case 10 ' Tailored Sleeve
                    udtCount.SleeveCuff = True
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = False
                    udtCount.SleeveSeam = True
                Case 11 ' Leg of Mutton
                    udtCount.SleeveCuff = True
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = True
                    udtCount.SleeveSeam = True
                    udtCount.SleevePlacket = False
                Case 12 ' Warm Up or Raglan Sleeve
                    udtCount.SleeveCuff = True
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = True
                    udtCount.SleeveSeam = True
                    udtCount.SleeveRaglanStyle = True
                    ' This runs after the Raglan flags are set, so for "Warm Up" it turns them
                    ' back off.
                    If udtStyleText.UStyle = "Warm Up" Then
                        udtCount.SleeveHemShape = False
                        udtCount.SleeveSeam = False
                        udtCount.SleeveRaglanStyle = False
                    End If
                Case 14 ' Raglan Sleeve
                    udtCount.SleeveCuff = True
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = False
                    udtCount.SleeveSeam = False
                    udtCount.SleevePlacket = False
            End Select

        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides sleeve styles that do not suit the armhole type, then hides more for some garment
    ''' styles. Both steps only hide, so the hidden items add up. This routine never makes an item
    ''' visible.
    ''' </summary>
    Friend Sub SetSleeveStylesVisible()
        Dim bVisible As Boolean = False
        ' Read before the Try, so an error here does not reach GeneralError.
        GalleryGrp = galleryStyle.Gallery.Groups(0) ' Sleeve Style Group
        Try
            Select Case udtStyle.ArmholeType
                Case 1, 2 ' Princess Line or Set-In
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) ' Hide Bishop Sleeve
                Case 3 ' Contour Seam, Raglan 1 Piece or 2 Piece
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) ' Hide Tulip Sleeve
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) ' Hide Elbow Sleeve
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) ' Hide Utility Sleeve   
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) ' Hide Leg of Mutton   
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) ' Hide Straight
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) ' Hide Tailored
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) ' Hide Bishop Sleeve
                Case 4 ' None
                    ' With no armhole the style is forced to 1 and most other sleeve items are
                    ' hidden.
                    udtStyle.SleeveStyle = 1 ' Bodice Sleeve
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) ' Hide Cap
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) ' Hide Elbow Sleeve
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) ' Hide Utility Sleeve
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible) ' Hide Tulip
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) ' Hide Short
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) ' Hide Leg of Mutton
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible) ' Hide Bishop Sleeve
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) ' Hide Straight
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible) ' Hide Triple Short Godet
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) ' Hide Tailored
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                Case 5
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) ' Hide Tulip Sleeve   
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) ' Hide Cap Sleeve     
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) ' Hide Elbow Sleeve     
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) ' Hide Utility Sleeve     
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) ' Hide Short  
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible) ' Hide Triple Short Godet
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) ' Hide Straight   
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) ' Hide Tailored   
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible)
                ' Armhole types 6 to 8 only force a sleeve style and hide nothing.
                Case 6
                    udtStyle.SleeveStyle = 12
                Case 7
                    udtStyle.SleeveStyle = 13
                Case 8
                    udtStyle.SleeveStyle = 16
            End Select

            ' Runs after the armhole step, whatever armhole was chosen.
            Select Case udtStyleText.UStyle
                Case "Side Placket"
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible) ' Hide Elbow Sleeve
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible) ' Hide Utility Sleeve
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 6, bVisible) ' Hide Short Sleeve
                    SetGalleryItemVisible(GalleryGrp, 7, bVisible) ' Hide Leg of Mutton
                    SetGalleryItemVisible(GalleryGrp, 8, bVisible)
                    SetGalleryItemVisible(GalleryGrp, 9, bVisible) ' Hide Straight
                    SetGalleryItemVisible(GalleryGrp, 14, bVisible) ' Hide Triple Short Godet
                    SetGalleryItemVisible(GalleryGrp, 10, bVisible) ' Hide Tailored
                    SetGalleryItemVisible(GalleryGrp, 11, bVisible) ' Hide Bishop
                    SetGalleryItemVisible(GalleryGrp, 17, bVisible) ' Hide Soft Shoulder Utility Sleeve
                Case "Classic Vest", "Bolero Vest"
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) ' Hide Tulip Sleeve
            End Select
        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only for style 14. Every other style leaves the length gallery and value unchanged.
    ''' </summary>
    Friend Sub SetSleeveLengthVisible(ByVal sStyleGroup As String)
        GalleryGrp = galleryStyle.Gallery.Groups(0)
        Try
            Select Case udtStyle.SleeveStyle
                Case 14 ' Triple Short Godet Sleeve
                    GalleryGrp = galleryStyle.Gallery.Groups(0)
                    SetGalleryItemVisible(GalleryGrp, 1, bVisible) ' Hide Short Length
                    SetGalleryItemVisible(GalleryGrp, 2, bVisible) ' Hide Cap Length
                    ' A length that has just been hidden is moved to 4 "Wrist" so the selection
                    ' stays visible.
                    If udtStyle.SleeveLenOption = 1 Or udtStyle.SleeveLenOption = 2 Then
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                    End If
                    Exit Sub
            End Select
        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Two independent checks run in turn, one on style and one on length. Either can hide the
    ''' tapered seam item and move seam 4 back to 1 "Tapered".
    ''' </summary>
    Friend Sub SetSleeveSeamVisible(ByVal sStyleGroup As String)
        GalleryGrp = galleryStyle.Gallery.Groups(0)
        Try
            Select Case udtStyle.SleeveStyle
                Case 10, 11
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)   ' Hide Tapered Seam
                    Select Case udtStyle.SleeveSeam
                        Case 4 ' Tapered Tailored Seam
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                    End Select
                    Exit Select
                Case 17 ' Soft Shoulder
                    SetGalleryItemVisible(GalleryGrp, 3, bVisible)   ' Hide Tailored Seam
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)   ' Hide Tapered Seam
                    If udtStyle.SleeveSeam = 3 Or udtStyle.SleeveSeam = 4 Then
                        udtStyle.SleeveSeam = 1
                        udtStyleText.SleeveSeam = "Tapered"
                    End If
            End Select

            ' Lengths 1 to 3 rule out seam 4 whatever the sleeve style.
            Select Case udtStyle.SleeveLenOption
                Case 1, 2, 3
                    SetGalleryItemVisible(GalleryGrp, 4, bVisible)   ' Hide Tapered Seam
                    Select Case udtStyle.SleeveSeam
                        Case 4 ' Tapered Tailored Seam
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                    End Select
            End Select
        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A placket applies only to the listed cuff codes. Any other cuff, including 0 "No Cuff",
    ''' clears it.
    ''' </summary>
    Friend Sub SetSleevePlacketCounts()
        Select Case udtStyle.SleeveCuff
            Case 1, 4, 7, 8, 9, 11 ' One-piece, Band Placket, One-piece ZigZag, Continuous Placket, Zipper Placket, Triple Tuck Placket 
                udtCount.SleevePlacket = True
            Case Else
                udtCount.SleevePlacket = False
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Seam 4 fixes length, hem and cuff. It locks their choices and forces length 4 "Wrist" and
    ''' hem 1 "Straight".
    ''' </summary>
    Friend Sub SetSleeveHemShapeCounts()
        Try
            Select Case udtStyle.SleeveSeam
                Case 4 ' Tapered Tailored Seam
                    ' Cannot select the half or wrist length options or a Shaped Hem shape
                    udtCount.SleeveLenOption = False
                    udtCount.SleeveHemShape = False
                    udtCount.SleeveCuff = False
                    udtStyle.SleeveLenOption = 4
                    udtStyleText.SleeveLenOption = "Wrist"
                    udtStyle.SleeveHemShape = 1
                    udtStyleText.SleeveHemShape = "Straight"
                Case Else
                    udtCount.SleeveLenOption = True
                    udtCount.SleeveHemShape = True
                    udtCount.SleeveCuff = True
            End Select
            ' Checked after the Select, so it can override the True set for other seams.
            If udtStyleText.UStyle = "Raglan" And udtStyle.RaglanStyle = 2 Then udtCount.SleeveHemShape = False

        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The shaped hem is hidden only for styles 2, 8 and 10 combined with seam 3. A selected shaped
    ''' hem is then set back to 1.
    ''' </summary>
    Friend Sub SetSleeveHemShapeVisible(ByVal sStyleGroup As String)
        Dim bVisible As Boolean = False
        Try
            GalleryGrp = galleryStyle.Gallery.Groups(0)

            Select Case udtStyle.SleeveStyle
                Case 2, 8, 10 ' Utility Sleeve, Leg of Mutton or Tailored Sleeve 
                    Select Case udtStyle.SleeveSeam
                        Case 3 ' Tailored Seam
                            SetGalleryItemVisible(GalleryGrp, 3, bVisible) ' Hide Shaped
                            If udtStyle.SleeveHemShape = 3 Then
                                udtStyle.SleeveHemShape = 1 ' Straight
                                udtStyleText.SleeveHemShape = "Straight"
                            End If
                            Exit Select
                    End Select
            End Select

        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' For the listed styles, cuffs 5 and 12 are hidden and a selection of either drops to 0 "No
    ''' Cuff".
    ''' </summary>
    Friend Sub SetSleeveCuffsVisible(ByVal sStyleGroup As String)
        GalleryGrp = galleryStyle.Gallery.Groups(0)
        Try
            Select Case udtStyle.SleeveStyle
                Case 4, 8, 10, 11, 14, 17, 18, 100  ' Straight Sleeve, Leg of Mutton, Tailored, Bishop, Wrist Raglan or Slit Cuff Sleeve, Warm Up Sleeve
                    SetGalleryItemVisible(GalleryGrp, 5, bVisible)   ' Hide Tulip
                    SetGalleryItemVisible(GalleryGrp, 12, bVisible)  ' Hide Elastic Lined
                    If udtStyle.SleeveCuff = 5 Or udtStyle.SleeveCuff = 12 Then
                        udtStyle.SleeveCuff = 0 ' No Cuff
                        udtStyleText.SleeveCuff = "No Cuff"
                    End If
                    Exit Select
                ' These styles skip the cuff hiding above but still reach the seam check below.
                Case 9, 12, 13, 15, 16
                    Exit Select
            End Select
            ' This applies to every style. Cuff 12 remains offered only with seam 2.
            If udtStyle.SleeveSeam <> 2 Then SetGalleryItemVisible(GalleryGrp, 12, bVisible)  ' Hide Elastic Lined
            Exit Sub
        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
