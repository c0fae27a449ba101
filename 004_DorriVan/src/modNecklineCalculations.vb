' Computes neckline, shoulder and upper armscye points for a garment draft from the shared
' udtMeas, udtSetting and udtStyle records, and writes the results into shared globals. Centre
' front sits at X = 0 and centre back at X = -gdBodyWidth. CalcNeckline must run before
' CalcNeckShoulderPoints, because it fills the module-level Ff, FSw, FShHt, FShRise, Fb, Bsw,
' BShHt and Neck that the second routine reads. CalcNeckShoulderPoints then sets the neck and
' shoulder points that CalcNeckLength, the armscye routines and GetCbNeckPoint case 6 depend on.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module modNecklineCalculations
    ''' <summary>
    ''' Scratch points shared by CalcNeckLength and both armscye routines; each call overwrites them
    ''' before use.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d
    ''' <summary>
    ''' Intermediate values set by CalcNeckline and consumed by CalcNeckShoulderPoints, which scales
    ''' Neck and Bsw in place, so calling it twice without recalculating compounds the
    ''' StretchReduction.
    ''' </summary>
    Private FShHt, Ff, FSw, FShRise, RiseA, RiseB, Fb As Double
    Private BShHt, Bsw, Neck As Double
    ''' <summary>
    ''' Status passed to FindArcInt; a value of zero afterwards selects the fallback armscye point.
    ''' </summary>
    Private lReturnVal As Long = 0
    '----------------------------------------------------------------------
    '-----Neckline Calculations------
    Friend Sub GetCfNeckPoint(ByRef CfNeckPt As Point2d)
        ' Spade (7) places the neck 0.5 past Cf, reverse collar (3) offsets by collar width,
        ' others by FNeckDepth; e.g. Cf 14, FNeckDepth 2 gives Y 12.
        Select Case udtStyle.FNeckline
            Case 7 'Spade
                CfNeckPt.X = 0 'Cf
                CfNeckPt.Y = udtMeas.Cf + 0.5
            Case 3 ' Some kind of reverse collar
                CfNeckPt.X = 0
                CfNeckPt.Y = udtMeas.Cf - udtSetting.CollarWidth
            Case Else
                CfNeckPt.X = 0 'Cf
                CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        End Select
    End Sub
    Friend Sub GetCbNeckPoint(ByRef CbNeckPt As Point2d)
        Select Case udtStyle.BNeckline
            Case 6
                CbNeckPt.X = -gdBodyWidth
                ' Reads gdpBNeckPt, so this case is only meaningful after CalcNeckShoulderPoints
                ' has run.
                CbNeckPt.Y = gdpBNeckPt.Y - 0.5
            Case Else
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        End Select
    End Sub
    Friend Sub CalcNeckline()
        Try
            ' Shoulder length is half of front width minus neck diameter (NeckCir/π), less 0.625;
            ' e.g. FWidth 16, NeckCir 15.7 gives (16-4.997)/2-0.625 = 4.88.
            udtMeas.ShLth = System.Math.Round((udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2 - 0.625, 2)

            Ff = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint
            FSw = udtMeas.FWidth / 2
            ' Vertical leg of a right triangle with hypotenuse gdFSlope and horizontal leg FSw; if
            ' FSw exceeds gdFSlope, Math.Sqrt returns NaN rather than throwing.
            FShHt = System.Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2) + udtSetting.ShoulderHeight + udtSetting.FShoulderPoint ' added back in 11/7/95
            RiseA = Ff - FShHt
            ' FShRise is the horizontal run of a shoulder line of length ShLth dropping RiseA; if
            ' RiseA exceeds ShLth, RiseB is negative and the result is NaN without reaching the
            ' Catch.
            RiseB = udtMeas.ShLth ^ 2 - RiseA ^ 2
            FShRise = FSw - System.Math.Sqrt(RiseB)

            Fb = udtMeas.Cb + 1 + udtSetting.BNeckPoint
            Bsw = udtMeas.BWidth / 2
            BShHt = System.Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2) + udtSetting.ShoulderHeight + udtSetting.BShoulderPoint 'added back in 11/7/95

            ' e.g. NeckCir 15 gives ((16/2)-1)/2 = 3.5.
            Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2

            'Neckline split adjustments
            If udtSetting.FNeckSplit < 0 Then FSw = FSw + udtSetting.FNeckSplit / 2
            ' Together with the matching lines, any nonzero split adds half its value whatever its
            ' sign: FNeckSplit -1 subtracts 0.5 from FSw and FShRise, BNeckSplit 1 adds 0.5 to Bsw
            ' and Neck.
            If udtSetting.FNeckSplit < 0 Then FShRise = FShRise + udtSetting.FNeckSplit / 2
            If udtSetting.BNeckSplit > 0 Then Bsw = Bsw + udtSetting.BNeckSplit / 2
            If udtSetting.BNeckSplit > 0 Then Neck = Neck + udtSetting.BNeckSplit / 2

            If udtSetting.FNeckSplit > 0 Then FSw = FSw + udtSetting.FNeckSplit / 2
            If udtSetting.FNeckSplit > 0 Then FShRise = FShRise + udtSetting.FNeckSplit / 2
            If udtSetting.BNeckSplit < 0 Then Bsw = Bsw + udtSetting.BNeckSplit / 2
            If udtSetting.BNeckSplit < 0 Then Neck = Neck + udtSetting.BNeckSplit / 2

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors are reported with the method name, and values assigned before the failure
            ' stay in place.
            GeneralError(ThisMethod, ex)
        End Try

    End Sub
    '----------------------------------------------------------------------
    Friend Sub CalcNeckShoulderPoints()
        Dim CfShPt, CbShPt As Point2d
        Dim CfEnd, CbEnd As Point2d


        ' Front shoulder line runs from the neck-side end (-FShRise, Ff) to the shoulder end
        ' (-FSw, FShHt); the back line is built the same way from Neck, Bsw, Fb and BShHt.
        CfEnd.X = -FShRise
        CfEnd.Y = Ff
        CbEnd.X = -FSw
        CbEnd.Y = FShHt

        Neck = Neck * udtSetting.StretchReduction
        Bsw = Bsw * udtSetting.StretchReduction

        CfShPt.X = -(gdBodyWidth - (Neck - 0.25))
        CfShPt.Y = Fb
        CbShPt.X = -(gdBodyWidth - Bsw)
        CbShPt.Y = BShHt
        ' Locate gets the ends of each shoulder line and a distance; codes 7 and 8 swap the ends
        ' and use half the shoulder length, and codes not listed leave gdpFNeckPt and gdpBNeckPt
        ' unchanged.
        Select Case udtStyle.FNeckline
            Case 3 ' Some kind of reverse collar
                Locate(CfEnd, CbEnd, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)
                Locate(CfShPt, CbShPt, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)
            Case 1, 2, 4, 5, 6, 9, 12, 14
                Locate(CfEnd, CbEnd, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(CfShPt, CbShPt, udtSetting.NeckWidth, gdpBNeckPt)
            Case 7, 8
                Locate(CbEnd, CfEnd, udtMeas.ShLth / 2, gdpFNeckPt)
                Locate(CbShPt, CfShPt, (udtMeas.ShLth / 2) + 0.25, gdpBNeckPt)
            Case 10, 11, 13, 15
                Locate(CfEnd, CbEnd, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(CfShPt, CbShPt, udtSetting.NeckWidth, gdpBNeckPt)
        End Select
        ' Replaces the CalcNeckline value with width plus design ease; e.g. FWidth 16, ease 1 puts
        ' the front shoulder at X -9, raised by 0.5.
        FSw = udtMeas.FWidth / 2 + gdDesignEase
        gdpFShldPt.X = -FSw
        gdpFShldPt.Y = CbEnd.Y + (gdDesignEase / 2)
        gdpBShldPt.X = CbShPt.X + gdDesignEase
        gdpBShldPt.Y = CbShPt.Y + (gdDesignEase / 2)
        ' Only front X values are scaled here; the back points were already narrowed through Neck
        ' and Bsw above.
        gdpFNeckPt.X = gdpFNeckPt.X * udtSetting.StretchReduction
        gdpFShldPt.X = gdpFShldPt.X * udtSetting.StretchReduction
        ' Named styles level the back to the front: casual styles match neck heights, kimono and
        ' peasant also match shoulders, and the tunic group also brings the front shoulder up to
        ' neck height, so the shoulder line is flat.
        Select Case udtStyleText.UStyle
            Case "Casual Shirt", "Caftan", "Casual", "Oversized Shirt", "Oversized"
                gdpBNeckPt.Y = gdpFNeckPt.Y
            Case "Kimono", "Peasant"
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
            Case "Dolman", "Egyptian Sheath", "Roman Dalmatic", "Romanesque Tunic", "Byzantine Tunic", "12th Early Tunic", "12th Mid Bliaut", "12th Mid Shirt", "12th Late Tunic", "13th Early Tunic", "Cyclas 1", "Cyclas 2", "Cyclas 3", "Cyclas 4", "Surcote 1", "Surcote 2", "Surcote 3", "Surcote 4", "Pellison 1", "Pellison 2", "Kalasiris"
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
            Case Else
        End Select
    End Sub
    Friend Sub GetExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
        Dim FButtonStrip As Double
        ' e.g. ButtonWidth 1 with neckline 2 gives a strip of 0.75, so a front fly extends 0.5 +
        ' 0.75 = 1.25.
        If udtSetting.ButtonWidth < 0.75 Then FButtonStrip = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then FButtonStrip = 0.5
        If udtStyle.FNeckline = 2 Then FButtonStrip += 0.25
        With udtStyle
            Select Case .UClosure
                Case 1 'Fly located Front
                    FExtension = udtSetting.ButtonWidth / 2 + FButtonStrip
                    gdFHemlineExt = udtSetting.ButtonWidth / 2 + FButtonStrip
                Case 4 'fly/button
                    FExtension = udtSetting.ButtonWidth / 2 + FButtonStrip
                    gdFHemlineExt = udtSetting.ButtonWidth / 2 + FButtonStrip
                Case 2 'zipper Upper Only Centered
                    ' A third of a quarter chest; ChestCir 36 gives 3 plus the button allowance.
                    FExtension = udtMeas.ChestCir / 4 / 3 + (udtSetting.ButtonWidth / 2 + FButtonStrip)
                    gdFHemlineExt = FExtension
                Case 3, 14 'Pullover, lapcenter
                    FExtension = 0
                    gdFHemlineExt = FExtension
                Case 10 ' Zip Upperonly to Center
                    FExtension = udtMeas.ChestCir / 4 / 3
                    gdFHemlineExt = FExtension
                Case 5 'Full Strip
                    ' e.g. ButtonWidth 0.5 gives (0.25+0.25)*7-0.5 = 3.
                    FExtension = ((udtSetting.ButtonWidth / 2 + FButtonStrip) * 7) - 0.5
                    gdFHemlineExt = FExtension
                Case 12  'Half Strip- added for Ecclesiastical 2
                    FExtension = udtMeas.ChestCir / 4 / 3
                    gdFHemlineExt = 0
                    gdBHemlineExt = 0
                Case 16 'Collar extends Front
                    FExtension = udtSetting.CollarWidth
                    gdFHemlineExt = 0
                Case Else 'No front extension
                    FExtension = 0
                    gdFHemlineExt = FExtension
            End Select

            Select Case .BClosure
                Case 3 'Fly Back        'if back Zipper rup extends to center back
                    ' A back fly reuses the front strip width computed above.
                    BExtension = udtSetting.ButtonWidth / 2 + FButtonStrip
                    gdBHemlineExt = udtSetting.ButtonWidth / 2 + FButtonStrip

                Case 4 'Full Back Zipper
                    ' 75% of half the back width, with no hemline extension.
                    BExtension = udtMeas.BWidth / 2 * 0.75 '10-09-12 changed from 0.65
                    gdBHemlineExt = 0
                Case Else 'No Back Extension
                    BExtension = 0
                    gdBHemlineExt = 0
            End Select
        End With
    End Sub
    '----------------------------------------------------------------------
    Friend Sub CalcNeckLength(ByVal CfNeckPt As Point2d, ByVal CbNeckPt As Point2d)
        ' Front neck arc runs from centre front through a point 0.25 in at the same height to the
        ' front neck point; the back uses a point 0.5 in from centre back.
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)
        dpP1.X = -(gdBodyWidth - 1 / 2)
        dpP1.Y = CbNeckPt.Y
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
    End Sub
    Friend Sub CalcBackUpperArmscyeInt(ByVal Cb As Double)
        Dim OLen As Double
        Dim BackAd As Point2d, BackBd As Point2d, MiddlePt As Point2d
        ' BackBd is the chest-width guide 4 below the shoulder, and BackAd sits 0.01 left of it,
        ' halfway between shoulder and armhole depth; both shift with chest level and arm drop.
        OLen = 4
        BackBd.X = gdpBShldPt.X - 1 / 2 + udtSetting.BChestWidth ' user input
        BackBd.Y = gdpBShldPt.Y - OLen + udtSetting.BChestLevel - udtSetting.Armdrop
        BackAd.X = BackBd.X - 0.01
        BackAd.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - gdpBArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = 20
        dpP1.Y = Cb
        ' Intersects the horizontal line at height Cb with the arc through the guides and
        ' shoulder; on zero the point drops to 1 above BackAd, and reassigning Cb stays local
        ' because it is ByVal.
        FindArcInt(dpP0, dpP1, BackAd, BackBd, gdpBShldPt, gdpBArmscyeInt, MiddlePt, lReturnVal)
        If lReturnVal = 0 Then
            gdpBArmscyeInt.X = BackAd.X
            Cb = BackAd.Y + 1
            gdpBArmscyeInt.Y = Cb
        Else
            gdpBArmscyeInt.X = BackAd.X
        End If
    End Sub
    Friend Sub CalcFrontUpperArmscyeInt(ByVal CfAtNeck As Double)
        Dim FrontSw As Double
        Dim Cf As Double
        Dim FrontAd As Point2d, FrontBd As Point2d, MiddlePt As Point2d
        Dim OLenF As Double
        Dim Fbust As Double
        FrontSw = udtMeas.FWidth / 2 + gdDesignEase
        Fbust = FrontSw - 0.25 + udtSetting.FChestWidth  'user input
        Cf = udtMeas.Cf / 3 * 2
        FrontBd.X = -Fbust
        OLenF = udtMeas.Cf / 3 * 2
        ' Guide height is halfway between the shoulder and two-thirds of Cf; e.g. Cf 15, shoulder
        ' Y 18 gives 14 before the level settings.
        FrontBd.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - OLenF) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop
        FrontAd.X = gdpFShldPt.X + 0.125 'for grading
        FrontAd.Y = gdpFShldPt.Y - 0.75
        dpP0.X = 0
        dpP0.Y = CfAtNeck
        dpP1.X = -20
        dpP1.Y = CfAtNeck
        ' Horizontal line at CfAtNeck is tested against the arc through FrontBd, FrontAd and the
        ' shoulder; on zero the point falls 0.25 above FrontBd.
        FindArcInt(dpP0, dpP1, FrontBd, FrontAd, gdpFShldPt, gdpFArmscyeInt, MiddlePt, lReturnVal)
        If lReturnVal = 0 Then
            gdpFArmscyeInt.X = FrontBd.X
            CfAtNeck = FrontBd.Y + 0.25
            gdpFArmscyeInt.Y = CfAtNeck
        Else
            gdpFArmscyeInt.X = FrontBd.X
        End If
    End Sub
End Module
