' Hides, disables, relabels or re-images ribbon gallery items for upper-garment options, based on
' the current selections in the shared udtStyle, udtStyleText and udtCount records and on
' giGarmentType. Each routine loads group 0 of one gallery into the shared GalleryGrp and then
' acts on items by index through helper routines. The yoke routine also rewrites style fields such
' as darts, yoke style and necklines. Because GalleryGrp is shared, each routine reassigns it
' before touching any items. Visibility calls here only ever pass False, so nothing in this module
' makes an item visible again.
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit.Model, DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraEditors

Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Layout

Module modSetUpperOptionsVisible

  ''' <summary>
  ''' iIndex holds the last index returned by GetGalleryItemIndex. GalleryGrp starts as an empty
  ''' group, but every routine replaces it before use.
  ''' </summary>
  Private iIndex As Integer = 0, GalleryGrp As New GalleryItemGroup
  ''' <summary>
  ''' Read-only and always False, so each SetGalleryItemVisible call that uses it hides the item.
  ''' </summary>
  Private ReadOnly bVisible As Boolean = False

  Friend Sub SetUpperHemShapeVisible()

    ' The three Select blocks below run independently, so one item can be hidden more than once.
    ' For example, "Banded Tank" with UClosure 0 hides item 4 twice, and it simply stays hidden.
    GalleryGrp = galleryStyle.Gallery.Groups(0)

    Select Case udtStyleText.UStyle

      Case "Side Placket"
        SetGalleryItemVisible(GalleryGrp, 5, bVisible)

      Case "Blazer"
        SetGalleryItemVisible(GalleryGrp, 2, bVisible)

      Case "Banded Tank"
        SetGalleryItemVisible(GalleryGrp, 4, bVisible)
        SetGalleryItemVisible(GalleryGrp, 5, bVisible)

      Case "Dress Shirt"
        SetGalleryItemVisible(GalleryGrp, 4, bVisible)

      Case "Classic", "Panel", "Cardigan"
        ' These styles hide items only when giGarmentType is 4.
        If (giGarmentType = 4) Then
          SetGalleryItemVisible(GalleryGrp, 2, bVisible)
          SetGalleryItemVisible(GalleryGrp, 5, bVisible)
          SetGalleryItemVisible(GalleryGrp, 3, bVisible)
        End If
    End Select

    ' These checks run whatever UStyle is.
    Select Case udtStyle.UClosure
      Case 0, 4, 5
        SetGalleryItemVisible(GalleryGrp, 4, bVisible)
    End Select

    Select Case udtStyle.FNeckline
      Case 12, 13, 14
        SetGalleryItemVisible(GalleryGrp, 4, bVisible)
        SetGalleryItemVisible(GalleryGrp, 3, bVisible)
    End Select

  End Sub

  Friend Sub SetPeplumStylesEnabled()

    GalleryGrp = galleryOptions2.Gallery.Groups(0)

    ' "Waistband" disables items 1 and 2, clears both belted flags and updates those items'
    ' captions. Any other peplum style re-enables the items but leaves the belted flags as they
    ' are.
    Select Case udtStyleText.PeplumStyle

      Case "Waistband"

        SetGalleryItemEnabled(GalleryGrp, 1, False)
        SetGalleryItemEnabled(GalleryGrp, 2, False)
        udtStyle.BeltedFront = False
        udtStyle.BeltedBack = False
        ChangeBeltsCaptions(GalleryGrp, 1)
        ChangeBeltsCaptions(GalleryGrp, 2)

      Case Else
        SetGalleryItemEnabled(GalleryGrp, 1, True)
        SetGalleryItemEnabled(GalleryGrp, 2, True)
    End Select

  End Sub

  Friend Sub SetYokeStylesEnabled()

    Dim sPathName As String

    ' Without a front yoke, item 5 of galleryOptions1 is hidden. A seamless seam is then moved to
    ' chest and the chest item is checked, so the Select below takes the eCHEST branch.
    If (udtStyle.FYoke = False) Then

      GalleryGrp = galleryOptions1.Gallery.Groups(0)
      SetGalleryItemVisible(GalleryGrp, 5, False)
      If (udtStyle.YokeSeam = eSEAMLESS) Then
        udtStyle.YokeSeam = eCHEST
        udtStyleText.YokeSeam = "Chest"
        iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.YokeSeam)
        GalleryGrp.Items(iIndex).Checked = True
      End If
    End If

    ' From here on GalleryGrp is galleryOptions2, and the item check at the end of the method is
    ' made in this group.
    GalleryGrp = galleryOptions2.Gallery.Groups(0)

    Select Case udtStyle.YokeSeam

      Case eSEAMLESS
        SetGalleryItemEnabled(GalleryGrp, 1, True)
        SetGalleryItemEnabled(GalleryGrp, 2, True)
        SetGalleryItemEnabled(GalleryGrp, 3, True)
        SetGalleryItemEnabled(GalleryGrp, 4, False)

        If (udtStyle.FYoke = True) Then

          ' can't have front darts and a seamless yoke
          ' the yoke will be sewn with an inverted princess seam which will accomodate the front darts

          udtStyle.FDarts = eNO_DARTS
          udtStyleText.FDarts = "No Darts"
          ' This runs only when FYoke is True, so the count flag is set to False.
          udtCount.FDarts = Not udtStyle.FYoke
        End If

        udtCount.NumFTorsoDarts = True
        udtCount.NumBTorsoDarts = True
        udtCount.BDarts = True
        udtCount.FNeck = True
        udtCount.BNeck = False

        sPathName = "YokeTuxedoStraight.png"
        ChangeGroupImages(GalleryGrp, sPathName, 1)

        sPathName = "YokeTuxedoCurved.png"
        ChangeGroupImages(GalleryGrp, sPathName, 2)

        sPathName = "YokeTuxedoVee.png"
        ChangeGroupImages(GalleryGrp, sPathName, 3)

      ' A side seam disables all four style items, so the yoke style is forced to straight.
      Case eSIDE_SEAM
        SetGalleryItemEnabled(GalleryGrp, 3, False)
        SetGalleryItemEnabled(GalleryGrp, 2, False)
        SetGalleryItemEnabled(GalleryGrp, 1, False)
        SetGalleryItemEnabled(GalleryGrp, 4, False)

        udtStyle.YokeStyle = eSTRAIGHT
        udtStyleText.YokeStyle = "Straight"

        udtCount.NumFTorsoDarts = True
        udtCount.NumBTorsoDarts = True
        udtCount.FDarts = False
        udtCount.BDarts = False
        udtCount.FNeck = False

      Case eARMSCYE_SEAM
        SetGalleryItemEnabled(GalleryGrp, 1, True)
        SetGalleryItemEnabled(GalleryGrp, 2, True)
        SetGalleryItemEnabled(GalleryGrp, 3, True)
        SetGalleryItemEnabled(GalleryGrp, 4, True)
        udtCount.NumFTorsoDarts = True
        udtCount.NumBTorsoDarts = True
        udtCount.FDarts = False
        udtCount.BDarts = True
        udtCount.FNeck = True

        sPathName = "YokeArmscyeStraight.png"
        ChangeGroupImages(GalleryGrp, sPathName, 1)

        sPathName = "YokeArmscyeCurved.png"
        ChangeGroupImages(GalleryGrp, sPathName, 2)

        sPathName = "YokeArmscyeVee.png"
        ChangeGroupImages(GalleryGrp, sPathName, 3)

      ' A chest yoke clears the darts and dart counts only on the sides that have a yoke.
      Case eCHEST
        SetGalleryItemEnabled(GalleryGrp, 1, True)
        SetGalleryItemEnabled(GalleryGrp, 2, True)
        SetGalleryItemEnabled(GalleryGrp, 3, True)
        SetGalleryItemEnabled(GalleryGrp, 4, False)

        If (udtStyle.FYoke = True) Then

          ' don't show front darts for a chest yoke

          udtStyle.FDarts = eNO_DARTS
          udtStyleText.FDarts = "No Darts"

          udtStyle.NumFTorsoDarts = eNO_DARTS
          udtCount.FDarts = Not udtStyle.FYoke
          udtCount.NumFTorsoDarts = Not udtStyle.FYoke
        End If

        If (udtStyle.BYoke = True) Then

          ' don't show back darts for a chest yoke

          udtStyle.BDarts = eNO_DARTS
          udtStyleText.BDarts = "No Darts"

          udtStyle.NumBTorsoDarts = eNO_DARTS
          udtCount.BDarts = Not udtStyle.BYoke
          udtCount.NumBTorsoDarts = Not udtStyle.BYoke
        End If

        udtCount.FNeck = True

        sPathName = "YokeChestStraight.png"
        ChangeGroupImages(GalleryGrp, sPathName, 1)

        sPathName = "YokeChestCurved.png"
        ChangeGroupImages(GalleryGrp, sPathName, 2)

        sPathName = "YokeChestVee.png"
        ChangeGroupImages(GalleryGrp, sPathName, 3)

      ' Items 3 and 4 are disabled here, so a vee yoke style is moved back to straight to keep the
      ' checked item enabled.
      Case eSHOULDERS
        SetGalleryItemEnabled(GalleryGrp, 1, True)
        SetGalleryItemEnabled(GalleryGrp, 2, True)
        SetGalleryItemEnabled(GalleryGrp, 3, False)
        SetGalleryItemEnabled(GalleryGrp, 4, False)

        If (udtStyle.YokeStyle = eVEE) Then
          udtStyle.YokeStyle = eSTRAIGHT
          udtStyleText.YokeStyle = "Straight"
        End If

        If (udtStyle.FYoke = True) Then
          udtCount.FNeck = False
          udtCount.FDarts = Not udtStyle.FYoke

          udtStyle.FDarts = eNO_DARTS
          udtStyleText.FDarts = "No Darts"
        End If

        If (udtStyle.BYoke = True) Then
          udtCount.BNeck = False
          udtCount.BDarts = Not udtStyle.BYoke
          udtStyle.BDarts = eNO_DARTS
          udtStyleText.BDarts = "No Darts"
        End If

        udtCount.NumFTorsoDarts = True
        udtCount.NumBTorsoDarts = True

        sPathName = "YokeShoulderVee.png"
        ChangeGroupImages(GalleryGrp, sPathName, 3)

        sPathName = "YokeShoulderCurved.png"
        ChangeGroupImages(GalleryGrp, sPathName, 2)

        ' Item 1 reuses the chest straight image.
        sPathName = "YokeChestStraight.png"
        ChangeGroupImages(GalleryGrp, sPathName, 1)

    End Select

    ' Every yoke seam resets both necklines to Jewel before the designer front neck depth is
    ' recalculated.
    udtStyle.FNeckline = eFJEWEL
    udtStyleText.FNeckline = "Jewel"

    udtStyle.BNeckline = eBJEWEL
    udtStyleText.BNeckline = "Jewel"

    ChangeDesignerFrontNeckDepth()

    ' Checks the galleryOptions2 item matching the yoke style, which may have been changed above.
    ' If YokeSeam matches no case, the style and images are left untouched but the necklines are
    ' still reset.
    iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.YokeStyle)
    GalleryGrp.Items(iIndex).Checked = True

  End Sub

  Friend Sub SetUpperPleatOptionsVisible()

    ' This local shadows the module field and is also False, so this routine only hides items too.
    Dim bVisible As Boolean = False

    ' Any exception is passed to GeneralError with this method's name, and the routine then
    ' returns.
    Try

      GalleryGrp = galleryStyle.Gallery.Groups(0)

      Select Case udtStyle.BClosure

        Case eZIPPER
          SetGalleryItemVisible(GalleryGrp, 5, bVisible)

        Case eBUTTON, eVELCRO, eHOOK, eTIE
          SetGalleryItemVisible(GalleryGrp, 2, bVisible)

      End Select

      ' Garment types 2 and 5 hide item 5 whatever the closure is.
      Select Case giGarmentType
        Case 2, 5
          SetGalleryItemVisible(GalleryGrp, 5, bVisible)
      End Select

      ' This block and the next are separate, so a style listed in both, such as "Bolero" or
      ' "Poncho", hides both item 2 and item 5.
      Select Case udtStyleText.UStyle

        Case "Bolero Vest", "Wrap Shirt", "Sweatshirt", "Classic Vest", "Formal Vest", "Jeans", "Bolero",
             "Banded Tank", "Hooded Wrap", "Poncho", "Hoodie", "Bike Shirt"
          SetGalleryItemVisible(GalleryGrp, 2, bVisible)
      End Select

      Select Case udtStyleText.UStyle
        Case "Peplum", "Tail Coat", "Bolero", "Jeans", "Hooded Wrap", "Poncho"
          SetGalleryItemVisible(GalleryGrp, 5, bVisible)
      End Select
    Catch ex As Exception
      GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try

  End Sub

End Module
