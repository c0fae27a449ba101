' Applies style-driven defaults for upper garments and hides the dart options that do not fit the
' chosen style. SetGarmentArmType maps the style name in udtStyleText.UStyle onto the armhole,
' shoulder, sleeve and waist settings in udtStyle, udtSetting and udtStyleText.
' SetFrontDartsVisible and SetBackDartsVisible work on the first group of galleryStyle. Each hides
' items by dart value, may force udtStyle's dart field to no darts, and then checks the item for
' the resulting dart. Both share the module-level GalleryGrp and iIndex, and each reloads
' GalleryGrp before using it.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.Gallery

Module modSetUpperGarmentsVisible

    ''' <summary>
    ''' Being ReadOnly and False, this makes every SetGalleryItemVisible call in the module hide its
    ''' item; nothing here makes an item visible again.
    ''' </summary>
    Private ReadOnly bVisible As Boolean = False

    ''' <summary>
    ''' Scratch value shared by both dart routines, holding the position of the gallery item that
    ''' gets checked.
    ''' </summary>
    Private iIndex As Integer = 0

    ''' <summary>
    ''' The instance created here is replaced by galleryStyle's first group at the start of each
    ''' dart routine.
    ''' </summary>
    Private GalleryGrp As New GalleryItemGroup

    ''' <summary>
    ''' Style names are matched exactly against the listed strings. A name in no case of the first
    ''' Select leaves the armhole, shoulder and sleeve settings as they were, but the second Select
    ''' always sets the waist fit.
    ''' </summary>
    Friend Sub SetGarmentArmType()

        Try

            Select Case udtStyleText.UStyle

                Case "Classic", "Box", "Cardigan", "Peplum", "Tail Coat", "Side Placket", "Panel",
                    "Panel Shirt", "Bolero"

                    udtStyle.ArmholeType = sArmhole.eStraightArm

                    ' These styles take the shoulder length from udtDefault, while Blazer and the
                    ' set-in-sleeve styles use a fixed 1.
                    udtSetting.ShoulderLength = udtDefault.ShoulderLength

                Case "Trench Coat"

                    udtStyle.ArmholeType = sArmhole.eStraightArm
                    udtSetting.ShoulderLength = udtDefault.ShoulderLength

                    ' Trench Coat is the only case that also changes the hemline sweep, keeping
                    ' its text in step for saving and printing.
                    udtStyle.HemlineSweep = sHemSweep.eFlared
                    udtStyleText.HemlineSweep = "Flared"

                Case "Blazer"

                    udtStyle.ArmholeType = sArmhole.eStraightArm
                    udtSetting.ShoulderLength = 1

                Case "Tee Shirt", "Coveralls", "Dress Shirt", "Jeans", "Bike Shirt"

                    udtStyle.ArmholeType = sArmhole.eSetInSleeve
                    udtSetting.ShoulderLength = 1

                Case "Sweatshirt"

                    udtStyle.ArmholeType = sArmhole.eOversized
                    ' Only a zero or negative length is raised, so a user value such as 0.5 is
                    ' kept, while -1, left over from a sleeveless style, becomes 1.
                    If udtSetting.ShoulderLength <= 0 Then
                        udtSetting.ShoulderLength = 1
                    End If

                    udtSetting.ArmDropSetting = 1

                Case "Classic Vest", "Bolero Vest", "Tank", "Formal Vest"
                    udtStyle.ArmholeType = sArmhole.eSleeveless
                    ' Sleeveless styles store -1 here, the value the Sweatshirt case above treats
                    ' as needing a reset.
                    udtSetting.ShoulderLength = -1

                Case "Banded Tank"
                    udtStyle.ArmholeType = sArmhole.eSleeveless
                    udtSetting.ShoulderLength = -1
                    ' Banded Tank also fixes the neck width and front neck depth, overwriting
                    ' whatever the user had set.
                    udtSetting.NeckWidth = 2.25
                    udtSetting.FNeckDepth = 7

                Case "Leotard", "Bodysuit"

                    ' Leotard and Bodysuit change only the armhole type; shoulder length and
                    ' sleeve style are left as they were.
                    udtStyle.ArmholeType = sArmhole.eOversized

                Case "Casual Shirt", "Caftan", "Casual", "Oversized Shirt", "Oversized", "Hoodie"

                    udtStyle.ArmholeType = sArmhole.eDropShoulder
                    ' The sleeve style is set as a bare number, and the text "Straight" below is
                    ' written alongside it.
                    udtStyle.SleeveStyle = 11                              'straight sleeves

                    udtStyleText.SleeveStyle = "Straight"

                Case "Straight Arm"

                    udtStyle.ArmholeType = sArmhole.eDropShoulder
                    udtStyle.SleeveStyle = sSleeveStyle.eSleeveless

                    'Change the Style text fields for Save & Print
                    udtStyleText.SleeveStyle = "Oversized"

                Case "Dolman"

                    udtStyle.ArmholeType = sArmhole.eDolman
                    udtStyle.SleeveStyle = sSleeveStyle.eDolman

                    'Change the Style text fields for Save & Print
                    udtStyleText.SleeveStyle = "Dolman"

                Case "Raglan", "Warm Up"

                    udtStyle.ArmholeType = sArmhole.eRaglan
                    udtStyle.SleeveStyle = sSleeveStyle.eRaglan

                    ' Raglan styles are reset to the one-piece raglan each time this runs, with
                    ' the matching text.
                    udtStyle.RaglanStyle = 1 'Set to one piece

                    'Change the Style text fields for Save & Print
                    udtStyleText.SleeveStyle = "Raglan"
                    udtStyleText.RaglanStyle = "One Piece"

                Case "Kimono", "Hooded Wrap"

                    udtStyle.ArmholeType = sArmhole.eKimono
                    udtStyle.SleeveStyle = sSleeveStyle.eKimono

                    'Change the Style text fields for Save & Print
                    udtStyleText.SleeveStyle = "Kimono"

                Case "Cape", "Overalls", "Wrap Shirt", "Poncho"

                    ' These styles get no armhole, and the shoulder and sleeve settings are left
                    ' untouched.
                    udtStyle.ArmholeType = sArmhole.eNoArm

            End Select

            ' A second pass over the same style name, so waist fit is decided apart from the arm
            ' settings. Only the five listed styles end up fitted; every other name, including an
            ' unknown one, is set to unfitted.
            Select Case udtStyleText.UStyle

                Case "Classic Vest", "Formal Vest", "Bolero Vest", "Leotard", "Bodysuit"

                    udtStyle.WaistFit = sWaistFit.eFitted

                    'need to change the text here too for save and print text
                    udtStyleText.WaistFit = "Fitted"

                Case Else

                    udtStyle.WaistFit = sWaistFit.eUnfitted

                    'need to change the text here too for save and print text
                    udtStyleText.WaistFit = "Unfitted"

            End Select

        Catch exError As Exception

            ' The failing routine's name is passed with the exception to GeneralError, so the
            ' error is handled there and not raised to the caller.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, exError)

        End Try

    End Sub


    ''' <summary>
    ''' The group lookup sits outside the Try, so a failure there is not passed to GeneralError.
    ''' </summary>
    Friend Sub SetFrontDartsVisible()

        GalleryGrp = galleryStyle.Gallery.Groups(0)

        Try

            Select Case udtStyleText.UStyle
                Case "Tee Shirt"

                    SetGalleryItemVisible(GalleryGrp, sFrontDarts.eFVDart, bVisible)

                Case "Dolman", "Kimono"

                    SetGalleryItemVisible(GalleryGrp, sFrontDarts.eFVDart, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sFrontDarts.eWaistDartTurnToArm, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sFrontDarts.eWaistDartNoTurn, bVisible)

                    ' Dolman and Kimono hide the dart choices and force the front dart to no
                    ' darts. This runs before the index lookup, so the checked item matches the
                    ' forced value.
                    udtStyle.FDarts = sFrontDarts.eNoDarts

                    udtStyleText.FDarts = "No Darts"

                Case "Peplum", "Tail Coat"

                    SetGalleryItemVisible(GalleryGrp, sFrontDarts.eWaistDartTurnToArm, bVisible)

            End Select

            ' This applies to every style. Any front neckline other than crew neck hides both
            ' waist dart options, even after the style cases above.
            If udtStyle.FNeckline <> sNeckline.eCrewNeck Then

                SetGalleryItemVisible(GalleryGrp, sFrontDarts.eWaistDartNoTurn, bVisible)

                SetGalleryItemVisible(GalleryGrp, sFrontDarts.eWaistDartTurnToArm, bVisible)

            End If

            ' The dart value is converted to a position within the group, and that item is checked
            ' so the gallery shows the current front dart.
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.FDarts)

            GalleryGrp.Items(iIndex).Checked = True

        Catch exError As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, exError)

        End Try

    End Sub


    ''' <summary>
    ''' Rules run in a fixed order, and a later rule can overwrite an earlier dart choice. For
    ''' example, Blazer first sets a shoulder dart, but if it also has a yoke with a panel seam, the
    ''' yoke rule hides that group and resets the back dart to no darts.
    ''' </summary>
    Friend Sub SetBackDartsVisible()

        GalleryGrp = galleryStyle.Gallery.Groups(0)

        Try

            Select Case udtStyleText.UStyle

                Case "Blazer"

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfNoTurn, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfTurnToArm, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartNoTurn, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartTurnToArm, bVisible)

                    ' Blazer, Box, Side Placket, Peplum and Tail Coat all force a shoulder dart,
                    ' whatever back dart was chosen before.
                    udtStyle.BDarts = sBackDarts.eShldrDart
                    udtStyleText.BDarts = "Shoulder"

                Case "Tee Shirt"

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrDart, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eNeckDart, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrNoTurn, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrTurnToArm, bVisible)
                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfTurnToArm, bVisible)

                    udtStyle.BDarts = sBackDarts.eNoDarts
                    udtStyleText.BDarts = "No Darts"

                Case "Side Placket", "Box"

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfNoTurn, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfTurnToArm, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartNoTurn, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartTurnToArm, bVisible)

                    udtStyle.BDarts = sBackDarts.eShldrDart
                    udtStyleText.BDarts = "Shoulder"

                Case "Peplum", "Tail Coat"

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartNoTurn, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartTurnToArm, bVisible)

                    udtStyle.BDarts = sBackDarts.eShldrDart
                    udtStyleText.BDarts = "Shoulder"

                Case "Dolman", "Kimono"

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrDart, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eNeckDart, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrNoTurn, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrTurnToArm, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfTurnToArm, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eFullDart, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartNoTurn, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartTurnToArm, bVisible)

                    udtStyle.BDarts = sBackDarts.eNoDarts
                    udtStyleText.BDarts = "No Darts"

            End Select

            ' The yoke rule only acts for the panel and the two latitude seams. Other seam values
            ' leave the style's dart choice in place.
            If udtStyle.BYoke = True Then

                Select Case udtStyle.YokeSeam

                    Case sYokeSeam.ePannel, sYokeSeam.eLatitudeON, sYokeSeam.eLatitudeOFF

                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrNoTurn, bVisible)
                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eNeckDart, bVisible)
                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrTurnToArm, bVisible)
                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eFullDart, bVisible)
                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfNoTurn, bVisible)
                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eHalfTurnToArm, bVisible)
                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartNoTurn, bVisible)
                        SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartTurnToArm, bVisible)

                        'No Dart
                        udtStyle.BDarts = sBackDarts.eNoDarts
                        udtStyleText.BDarts = "No Darts"

                End Select

            End If

            ' For curved keyhole and square necklines the shoulder, neck and waist dart items are
            ' hidden, but udtStyle.BDarts is not changed here.
            Select Case udtStyle.FNeckline

                Case sNeckline.eCurvedKeyHole, sNeckline.eSquare

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrDart, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrNoTurn, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eNeckDart, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eShldrTurnToArm, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eFullDart, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartNoTurn, bVisible)

                    SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartTurnToArm, bVisible)

            End Select

            ' Garment type 5 always ends with no back darts, whatever the style, yoke and neckline
            ' steps chose above.
            If giGarmentType = 5 Then 'Pants

                SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartNoTurn, bVisible)
                SetGalleryItemVisible(GalleryGrp, sBackDarts.eWaistDartTurnToArm, bVisible)

                udtStyle.BDarts = sBackDarts.eNoDarts
                udtStyleText.BDarts = "No Darts"

            End If

            ' The lookup comes last so the checked item reflects the final back-dart value after
            ' all the overrides above.
            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.BDarts)

            GalleryGrp.Items(iIndex).Checked = True

        Catch exError As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, exError)

        End Try

    End Sub

End Module
