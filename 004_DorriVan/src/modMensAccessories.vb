' Drafts menswear accessory patterns on the active CAD drawing: a neck tie, a tied bow tie, a
' one-piece bow tie and a cummerbund. Each routine reads its sizes from udtAccess and the seam
' setting from udtSetting. It draws every piece on its own layer and colour, starting from a
' shared origin, then adds markings and labels, adds seams and moves pieces apart with
' SeparatePieces. The routines share the module-level scratch points, so no routine can rely on
' point values left by another. Where a line needs extra data, gActiveCAD.Last is called straight
' after drawing it, and the handle it returns in glEHandle0 is then tagged.
Option Explicit On

Module modMensAccessories
    ''' <summary>
    ''' Scratch coordinates shared by every routine here; each routine writes both X and Y before it
    ''' passes a point to a drawing helper.
    ''' </summary>
    Private dpP0 As Point2d         'direct point from track clicking
    Private dpP1 As Point2d         'direct point from track clicking
    Private dpP2 As Point2d         'direct point from track clicking
    ''' <summary>
    ''' Output points filled in by Locate, LinePt and LocateMid. In NeckTie, P1 keeps the midpoint
    ''' from the outline step until the back-length step reads it, and the lining step overwrites it
    ''' only after that.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    ''' <summary>
    ''' Used only by NeckTie, as the horizontal span between the tie's two upper corners.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last, which decides whether the entity just drawn gets
    ''' tagged.
    ''' </summary>
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Draws front, back, front lining and back lining all in one coordinate frame, so the back and
    ''' linings reuse the front's vertices, including dpP, and then adds seams and spreads the
    ''' pieces apart.
    ''' </summary>
    Friend Sub NeckTie()
        Dim DEFAULTSEAM As Double = 3.0#
        Dim TieFrontLength As Double
        Dim TieBackLength As Double
        Dim TieLength As Double
        Dim TieWidth As Double
        Dim Indent As Double
        Dim dTempLength As Double

        TieLength = udtAccess.Length
        TieWidth = udtAccess.Width
        ' Depth of the front's point below its lower corners; the back's point is only half this
        ' deep.
        Indent = 4.0#

        'draw outer edge

        dpP0.X = TieWidth / 4.0#
        dpP0.Y = TieLength / 2.0# - Indent

        dpP1.X = (TieWidth * 2.0#) - TieWidth / 4.0#
        dpP1.Y = TieLength / 2.0# - Indent

        ' dpP0 and dpP1 are the upper-left and upper-right corners at the same height, so
        ' LegLength is their horizontal gap, 1.5 × TieWidth (width 4 gives 6).
        LegLength = LINELENGTH(dpP0, dpP1)

        ' P0 is built from the upper-left corner using LegLength and gd45Angle, then Locate
        ' rewrites it at distance 10 from dpP0, giving the second point of a slanted line from
        ' that corner.
        LinePt(dpP0, dpP1, LegLength, gd45Angle, P0)
        Locate(dpP0, P0, 10.0#, P0)

        dpP2.X = TieWidth * 2.0#
        dpP2.Y = 0.0#

        Dim dpP3 As Point2d
        Dim dpP As Point2d

        ' dpP3 repeats the upper-right corner and dpP2 is the lower-right corner (2W, 0). FindInt
        ' combines the slanted dpP0–P0 line with this dpP2–dpP3 line and writes dpP, the vertex
        ' shared by the upper slanted edge and the right edge of both front and back.
        dpP3.X = (TieWidth * 2.0#) - TieWidth / 4.0#
        dpP3.Y = TieLength / 2.0# - Indent
        FindInt(dpP0, P0, dpP2, dpP3, dpP)

        ' P1 is the midpoint of the slanted edge and is kept for the back-length calculation
        ' below.
        dpP0.X = TieWidth / 4.0#
        dpP0.Y = TieLength / 2.0# - Indent
        LocateMid(dpP0, dpP, P1)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Left edge runs from the lower-left corner (0, 0) up to the upper-left corner.
        dpP0.X = 0.0#
        dpP0.Y = 0.0#

        dpP1.X = TieWidth / 4.0#
        dpP1.Y = TieLength / 2.0# - Indent
        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth / 4.0#
        dpP0.Y = TieLength / 2.0# - Indent
        AddLineBP(dpP0, dpP)

        ' P0 is overwritten here with the slanted edge's midpoint, which only places the filled
        ' marker.
        LocateMid(dpP0, dpP, P0)
        FilledCircleMarking(P0)

        dpP0.X = TieWidth * 2.0#
        dpP0.Y = 0.0#
        AddLineBP(dpP0, dpP)

        ' The two lines meet at (TieWidth, -Indent) to form the point; width 4 puts the tip at (4,
        ' -4), between corners (0, 0) and (8, 0).
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = TieWidth
        dpP1.Y = -Indent
        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth * 2.0#
        dpP0.Y = 0.0#
        dpP1.X = TieWidth
        dpP1.Y = -Indent
        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth
        dpP0.Y = 4.0#

        dpP1.X = TieWidth
        dpP1.Y = 8.0#
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' Label text goes through the global gsPieceName, so it has to be set before each text
        ' call.
        dpP0.X = TieWidth - 1.0#
        dpP0.Y = 2.5
        gsPieceName = "Tie Front"
        DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' dpP0 takes P1's X, so TieFrontLength is just the vertical distance between the midpoint
        ' P1 and the corner height.
        dpP0.X = P1.X
        dpP0.Y = TieLength / 2.0# - Indent
        TieFrontLength = LINELENGTH(dpP0, P1)

        dpP0.X = TieWidth / 4.0#
        dpP0.Y = 0.0#
        dpP1.X = TieWidth / 4.0#
        dpP1.Y = TieLength / 2.0# - Indent
        ' Vertical distance from y = 0 up to the corner height, i.e. |TieLength/2 - Indent|;
        ' length 60 gives 26.
        dTempLength = LINELENGTH(dpP0, dpP1)

        ' Back length is twice the side height, plus 6, plus twice TieFrontLength; with length 60
        ' and a TieFrontLength of 5 this is 52 + 6 + 10 = 68.
        TieBackLength = (dTempLength * 2.0#) + 6.0# + (TieFrontLength * 2.0#)

        ' dTempLength is reused as the height of the back's lower corners: 68 - 60 = 8 in that
        ' example, so the back is shorter from below than the front.
        dTempLength = TieBackLength - udtAccess.Length

        dpP0.X = TieWidth / 4.0#
        dpP0.Y = dTempLength

        dpP1.X = TieWidth / 4.0#
        dpP1.Y = TieLength / 2.0# - Indent
        ' The back's sides stand at x = W/4 and 1.75W, inside the front's 0 and 2W, but reach the
        ' same upper corner and dpP.
        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth / 4.0#
        dpP0.Y = TieLength / 2.0# - Indent
        AddLineBP(dpP0, dpP)

        LocateMid(dpP0, dpP, P0)
        FilledCircleMarking(P0)

        dpP0.X = (TieWidth * 2.0#) - TieWidth / 4.0#
        dpP0.Y = dTempLength
        AddLineBP(dpP0, dpP)

        ' The back's tip sits at dTempLength - Indent/2, i.e. 2 below its corners (tip y 6 for
        ' corners at 8).
        dpP0.X = TieWidth / 4.0#
        dpP0.Y = dTempLength
        dpP1.X = TieWidth
        dpP1.Y = -((Indent / 2.0#) - dTempLength)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (TieWidth * 2.0#) - TieWidth / 4.0#
        dpP0.Y = dTempLength
        dpP1.X = TieWidth
        dpP1.Y = -((Indent / 2.0#) - dTempLength)
        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth
        dpP0.Y = 4.0#

        dpP1.X = TieWidth
        dpP1.Y = 7.0#
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = TieWidth - 1.0#
        dpP0.Y = 2.5
        gsPieceName = "Tie Back"
        DrawText(dpP0, 104)

        ' The front lining is the bottom of the front: its sides are cut off DEFAULTSEAM (3) along
        ' each side edge from the lower corners, and P0–P1 closes the top.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#

        dpP1.X = TieWidth / 4.0#
        dpP1.Y = TieLength / 2.0# - Indent
        ' Locate gives the point 3 along the edge from (0, 0) toward the upper-left corner; the
        ' right side does the same from (2W, 0) toward dpP.
        Locate(dpP0, dpP1, DEFAULTSEAM, P0)
        AddLineBP(dpP0, P0)

        dpP0.X = TieWidth * 2.0#
        dpP0.Y = 0.0#
        Locate(dpP0, dpP, DEFAULTSEAM, P1)
        AddLineBP(dpP0, P1)

        AddLineBP(P0, P1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = TieWidth
        dpP1.Y = -Indent
        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth * 2.0#
        dpP0.Y = 0.0#
        dpP1.X = TieWidth
        dpP1.Y = -Indent

        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth
        dpP0.Y = -1.0#
        dpP1.X = TieWidth
        dpP1.Y = 3.0#
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = TieWidth - 1.0#
        dpP0.Y = 2.0#
        gsPieceName = "Tie Front Lining"
        DrawStyleText(dpP0, 102)

        ' The back lining repeats the lining cut on the back's own corners at y = dTempLength.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = TieWidth / 4.0#
        dpP0.Y = dTempLength

        dpP1.X = TieWidth / 4.0#
        dpP1.Y = TieLength / 2.0# - Indent
        Locate(dpP0, dpP1, DEFAULTSEAM, P0)

        AddLineBP(dpP0, P0)

        dpP0.X = ((TieWidth * 2.0#) - TieWidth / 4.0#)
        dpP0.Y = dTempLength
        Locate(dpP0, dpP, DEFAULTSEAM, P1)
        AddLineBP(dpP0, P1)

        AddLineBP(P0, P1)

        dpP0.X = (TieWidth / 4.0#)
        dpP0.Y = dTempLength
        dpP1.X = TieWidth
        dpP1.Y = -((Indent / 2.0#) - dTempLength)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (TieWidth * 2.0#) - TieWidth / 4.0#
        dpP0.Y = dTempLength
        dpP1.X = TieWidth
        dpP1.Y = -((Indent / 2.0#) - dTempLength)
        AddLineBP(dpP0, dpP1)

        dpP0.X = TieWidth
        dpP0.Y = 2.0#

        dpP1.X = TieWidth
        dpP1.Y = 5.0#
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = TieWidth - 1.0#
        dpP0.Y = 2.5
        gsPieceName = "Tie Back Lining"
        DrawText(dpP0, 105)

        ' Seams are added only when SeamAll is positive, one layer at a time with its colour,
        ' while all four pieces still share the drawing frame.
        If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0.0# Then AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0.0# Then AddSeams(105, colUSBack, False)

        ' Offsets: front lining to the right by 4W, back to the left by 4W, back lining right by
        ' 4W and up 6 (2 × DEFAULTSEAM), so it does not share the front lining's offset.
        dpP0.X = (TieWidth * 4.0#)
        dpP0.Y = 0.0#
        SeparatePieces(102, dpP0)

        dpP0.X = -(TieWidth * 4.0#)
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)

        dpP0.X = TieWidth * 4.0#
        dpP0.Y = DEFAULTSEAM * 2.0#
        SeparatePieces(105, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the bow shape, the knot and the neck band as three pieces; the bow's full height is
    ''' udtAccess.Width + 0.5.
    ''' </summary>
    Friend Sub TiedBowTie()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Straight end at x = 0 spanning the full height.
        dpP0.X = 0.0#
        dpP0.Y = udtAccess.Width + 0.5#
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        ' Lower edge made of three-point arcs whose endpoints run (0,0) → (-1.5,0.375) →
        ' (-3.5,0.375) → (-5.5,0.375) → (-7.5,1); each arc starts where the previous one ended, so
        ' the edge is continuous.
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -0.25#
        dpP1.Y = 0.0#
        dpP2.X = -1.5#
        dpP2.Y = 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5#
        dpP0.Y = 0.375#
        dpP1.X = -2.5#
        dpP1.Y = 0.625#
        dpP2.X = -3.5#
        dpP2.Y = 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        ' Marker at mid-height; width 2.5 gives height 3 and y 1.5.
        dpP1.X = -2.5#
        dpP1.Y = (udtAccess.Width + 0.5#) / 2.0#
        SmallCircleMarking(dpP1)

        dpP0.X = -3.5#
        dpP0.Y = 0.375#
        dpP1.X = -4.5#
        dpP1.Y = 0.0#
        dpP2.X = -5.5#
        dpP2.Y = 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -5.5#
        dpP0.Y = 0.375
        dpP1.X = -6.5#
        dpP1.Y = 0.875
        dpP2.X = -7.5#
        dpP2.Y = 1.0#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -5.5#
        dpP0.Y = 0.625#
        SmallCircleMarking(dpP0)

        ' The upper edge uses the same offsets subtracted from the full height, mirroring the
        ' lower edge about the horizontal centre, and is drawn from x = -5.5 back toward 0.
        dpP0.X = -5.5#
        dpP0.Y = udtAccess.Width + 0.5# - 0.375
        dpP1.X = -6.5#
        dpP1.Y = udtAccess.Width + 0.5# - 0.875
        dpP2.X = -7.5#
        dpP2.Y = udtAccess.Width + 0.5# - 1.0#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -3.5#
        dpP0.Y = udtAccess.Width + 0.5# - 0.375
        dpP1.X = -4.5#
        dpP1.Y = udtAccess.Width + 0.5#
        dpP2.X = -5.5#
        dpP2.Y = udtAccess.Width + 0.5# - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5#
        dpP0.Y = udtAccess.Width + 0.5# - 0.375
        dpP1.X = -2.5#
        dpP1.Y = udtAccess.Width + 0.5# - 0.625
        dpP2.X = -3.5#
        dpP2.Y = udtAccess.Width + 0.5# - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0#
        dpP0.Y = udtAccess.Width + 0.5#
        dpP1.X = -0.25#
        dpP1.Y = udtAccess.Width + 0.5#
        dpP2.X = -1.5#
        dpP2.Y = udtAccess.Width + 0.5# - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        ' Both points lie on x = -7.5 at the narrow end, so that vertical line is the axis passed
        ' to MirrorPiece for layer 100.
        dpP0.X = -7.5#
        dpP0.Y = 1.0#
        dpP1.X = -7.5#
        dpP1.Y = udtAccess.Width + 0.5# - 1.0#
        MirrorPiece(100, dpP0, dpP1)

        dpP1.X = -7.5#
        dpP1.Y = (udtAccess.Width + 0.5#) / 2.0#
        SmallCircleMarking(dpP1)

        ' The grainline starts at (-4, Width - 0.25); LinePt then replaces dpP1 using length Width
        ' - 0.5 and -45 degrees, so the line drawn is diagonal rather than the vertical segment
        ' set here.
        dpP0.X = -4.0#
        dpP0.Y = udtAccess.Width - 0.25#
        dpP1.X = -4.0#
        dpP1.Y = 0.25#

        LinePt(dpP0, dpP1, udtAccess.Width - 0.5#, DEG2RAD(-45.0#), dpP1)
        DrawGrainline(dpP0, dpP1)

        ' Labels stack downward: name, 0.625 lower the fabric count, 0.25 lower again the
        ' interfacing count.
        dpP0.X = -3.0#
        dpP0.Y = udtAccess.Width - 0.5#
        gsPieceName = "Tie Bow Tie"
        DrawAccessoryText(dpP0, 100)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 100)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 100)

        ' The knot is a 2.75 × 3.5 rectangle with its lower-left corner at the origin.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 3.5#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 3.5#
        dpP1.X = 2.75#
        dpP1.Y = 3.5#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2.75#
        dpP0.Y = 3.5#
        dpP1.X = 2.75#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 2.75#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        ' Matching circles 0.5 below the top on both sides.
        dpP0.X = 2.75#
        dpP0.Y = 3.0#
        SmallCircleMarking(dpP0)

        dpP0.X = 0.0#
        dpP0.Y = 3.0#
        SmallCircleMarking(dpP0)

        dpP0.X = 1.5#
        dpP0.Y = 3.0#
        dpP1.X = 1.5#
        dpP1.Y = 0.5#
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 0.5#
        dpP0.Y = 3.0#
        gsPieceName = "Tied Bow Tie Knot"
        DrawAccessoryText(dpP0, 101)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 101)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 101)

        ' The neck band is a 21 × 1.5 rectangle.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 1.5#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 1.5#
        dpP1.X = 21.0#
        dpP1.Y = 1.5#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 21.0#
        dpP0.Y = 1.5#
        dpP1.X = 21.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 21.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 8.0#
        dpP0.Y = 0.75
        dpP1.X = 12.0#
        dpP1.Y = 0.75
        DrawGrainline(dpP0, dpP1)

        ' Filled markers at x = 8.5 and 12.5 bracket a 4-unit gap, with the text placed between
        ' them.
        dpP0.X = 8.5#
        dpP0.Y = 0.25#
        FilledCircleMarking(dpP0)

        dpP0.X = 12.5#
        dpP0.Y = 0.25#
        FilledCircleMarking(dpP0)

        dpP0.X = 9.5#
        dpP0.Y = 0.25#
        gsPieceName = "Leave open for turning"
        DrawSingleText(dpP0, 104)

        ' Five circles at x = 16 to 20 and five X marks at x = 1 to 5, spaced 1 apart along the
        ' centre line y = 0.75.
        dpP1.X = 20.0
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)

        dpP1.X = 19.0
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)

        dpP1.X = 18.0
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)

        dpP1.X = 17.0
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)

        dpP1.X = 16.0
        dpP1.Y = 0.75
        SmallCircleMarking(dpP1)

        dpP1.X = 1.0
        dpP1.Y = 0.75
        XMarking(dpP1)

        dpP1.X = 2.0
        dpP1.Y = 0.75
        XMarking(dpP1)

        dpP1.X = 3.0
        dpP1.Y = 0.75
        XMarking(dpP1)

        dpP1.X = 4.0
        dpP1.Y = 0.75
        XMarking(dpP1)

        dpP1.X = 5.0
        dpP1.Y = 0.75
        XMarking(dpP1)

        dpP0.X = 6.0
        dpP0.Y = 1.0#
        gsPieceName = "Tied Bow Tie Neck  Band"
        DrawAccessoryText(dpP0, 104)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 104)

        ' Seams here are added for every layer with the True flag, whatever the value of SeamAll,
        ' unlike NeckTie.
        AddSeams(100, colUFront, True)
        AddSeams(101, colUCFront, True)
        AddSeams(104, colUBack, True)

        ' Only the knot (right 3) and band (left 15, down 5) are moved; the bow stays at the
        ' origin.
        dpP0.X = 3.0#
        dpP0.Y = 0.0#
        SeparatePieces(101, dpP0)

        dpP0.X = -15.0#
        dpP0.Y = -5.0#
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' A single piece: the same bow profile as TiedBowTie, but with a straight band running left to
    ''' x = -20 instead of a mirrored second bow.
    ''' </summary>
    Friend Sub BowTie()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0.0#
        dpP0.Y = udtAccess.Width + 0.5#
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        ' Last must follow the AddLineBP call directly so that the handle belongs to the x = 0
        ' edge; the copy count 3 is stored only if Last succeeds.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 3)
        End If

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -0.25#
        dpP1.Y = 0.0#
        dpP2.X = -1.5#
        dpP2.Y = 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5#
        dpP0.Y = 0.375#
        dpP1.X = -2.5#
        dpP1.Y = 0.625#
        dpP2.X = -3.5#
        dpP2.Y = 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -3.5#
        dpP0.Y = 0.375
        dpP1.X = -4.5#
        dpP1.Y = 0.0
        dpP2.X = -5.5#
        dpP2.Y = 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -5.5#
        dpP0.Y = 0.375#
        dpP1.X = -6.5#
        dpP1.Y = 0.875#
        dpP2.X = -7.5#
        dpP2.Y = 1.0#
        AddArcBP(dpP0, dpP1, dpP2)

        ' The band runs from x = -7.5 to -20 between y = 1 and Width - 0.5, so it is Width - 1.5
        ' tall (width 2.5 gives 1).
        dpP0.X = -7.5#
        dpP0.Y = 1.0#
        dpP1.X = -20.0#
        dpP1.Y = 1.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -20.0#
        dpP0.Y = 1.0#
        dpP1.X = -20.0#
        dpP1.Y = udtAccess.Width + 0.5# - 1.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -7.5#
        dpP0.Y = udtAccess.Width + 0.5# - 1.0#
        dpP1.X = -20.0#
        dpP1.Y = udtAccess.Width + 0.5# - 1.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -5.5#
        dpP0.Y = udtAccess.Width + 0.5# - 0.375#
        dpP1.X = -6.5#
        dpP1.Y = udtAccess.Width + 0.5# - 0.875#
        dpP2.X = -7.5#
        dpP2.Y = udtAccess.Width + 0.5# - 1.0#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -3.5#
        dpP0.Y = udtAccess.Width + 0.5# - 0.375#
        dpP1.X = -4.5#
        dpP1.Y = udtAccess.Width + 0.5#
        dpP2.X = -5.5#
        dpP2.Y = udtAccess.Width + 0.5# - 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1.5#
        dpP0.Y = udtAccess.Width + 0.5# - 0.375#
        dpP1.X = -2.5#
        dpP1.Y = udtAccess.Width + 0.5# - 0.625#
        dpP2.X = -3.5#
        dpP2.Y = udtAccess.Width + 0.5# - 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0#
        dpP0.Y = udtAccess.Width + 0.5#
        dpP1.X = -0.25#
        dpP1.Y = udtAccess.Width + 0.5#
        dpP2.X = -1.5#
        dpP2.Y = udtAccess.Width + 0.5# - 0.375#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -4.0#
        dpP0.Y = udtAccess.Width - 0.25#
        dpP1.X = -4.0#
        dpP1.Y = 0.25#

        LinePt(dpP0, dpP1, udtAccess.Width - 0.5#, DEG2RAD(-45.0#), dpP1)
        DrawGrainline(dpP0, dpP1)

        ' Opening markers at x = -8.5 and -12.5 sit 0.25 above the band's lower edge; this text
        ' goes through AddTextBP directly.
        dpP0.X = -8.5#
        dpP0.Y = 1.25#
        FilledCircleMarking(dpP0)

        dpP0.X = -12.5#
        dpP0.Y = 1.25#
        FilledCircleMarking(dpP0)

        dpP0.X = -11.5#
        dpP0.Y = 1.25#
        gsPieceName = "Leave open for turning"
        AddTextBP(dpP0, gsPieceName)

        ' Five circles, 1 apart, at x = -19 to -15 on the bow's mid-height.
        dpP1.X = -19.0#
        dpP1.Y = (udtAccess.Width + 0.5#) / 2.0#
        SmallCircleMarking(dpP1)

        dpP1.X = -18.0#
        dpP1.Y = (udtAccess.Width + 0.5#) / 2.0#
        SmallCircleMarking(dpP1)

        dpP1.X = -17.0#
        dpP1.Y = (udtAccess.Width + 0.5#) / 2.0#
        SmallCircleMarking(dpP1)

        dpP1.X = -16.0#
        dpP1.Y = (udtAccess.Width + 0.5#) / 2.0#
        SmallCircleMarking(dpP1)

        dpP1.X = -15.0#
        dpP1.Y = (udtAccess.Width + 0.5#) / 2.0#
        SmallCircleMarking(dpP1)

        ' Seams are added before labelling, and with a single piece there is nothing to separate.
        AddSeams(100, colUFront, True)

        dpP0.X = -3.0#
        dpP0.Y = udtAccess.Width - 0.5#
        gsPieceName = "Bow Tie"
        DrawAccessoryText(dpP0, 100)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 4 Fabric"
        DrawSingleText(dpP0, 100)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 2 Interfacing"
        DrawSingleText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Draws the pleated section and the facing folded on their centre lines, plus the side panel,
    ''' tab and belt, each on its own layer and moved apart.
    ''' </summary>
    Friend Sub Cummerbund()

        Dim iNumPleats As Integer
        Dim CummerbundLength As Double
        Dim i As Integer
        Dim sngTemp As Double
        Dim dTabLength As Double
        Dim dPanelWidth As Double

        ' Width is used here as a pleat count; assigning the Double to an Integer rounds to the
        ' nearest whole number (ties to even). Later, the side panel and facing use the unrounded
        ' Width as their height.
        iNumPleats = udtAccess.Width

        ' Simplifies to 3n + 2; 4 pleats give 14.
        CummerbundLength = 3 + (1 * (iNumPleats - 1)) + (2 * iNumPleats)

        ' Length is split 55 % tab and 45 % panel (40 gives 22 and 18), and only half of each is
        ' drawn across the fold.
        dTabLength = udtAccess.Length * 0.55#
        dPanelWidth = udtAccess.Length * 0.45#

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        'draw outer edge

        dpP0.X = 0.0#
        ' The centre line extends SeamAll past both ends, and the tag that follows marks it as the
        ' mirror line.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0.0#
        dpP1.Y = CummerbundLength + udtSetting.SeamAll

        DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        ' The top edge is tagged with a copy count of 1 when Last succeeds.
        dpP0.X = 0.0#
        dpP0.Y = CummerbundLength
        dpP1.X = dTabLength / 2.0#
        dpP1.Y = CummerbundLength
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetNumCopiesXData(glEHandle0, 1)
        End If

        dpP0.X = dTabLength / 2.0#
        dpP0.Y = CummerbundLength
        dpP1.X = dTabLength / 2.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dTabLength / 2.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        ' sngTemp steps 3 per pleat, one pleat's depth in both loops.
        sngTemp = 0.0#

        ' Foldlines cross the full half width at y = 1.5 + 3i, each with a circle 0.5 inside the
        ' right edge and a label 0.125 above; 4 pleats give 1.5, 4.5, 7.5 and 10.5.
        For i = 0 To iNumPleats - 1
            dpP0.X = 0.0#
            dpP0.Y = 1.5# + sngTemp
            dpP1.X = dTabLength / 2.0#
            dpP1.Y = dpP0.Y
            AddLineBP(dpP0, dpP1)

            dpP2.X = (dTabLength / 2.0#) - 0.5#
            dpP2.Y = dpP0.Y
            SmallCircleMarking(dpP2)

            dpP0.X = dTabLength / 3.0#
            dpP0.Y = dpP1.Y + 0.125
            gsPieceName = "Foldline"
            DrawSingleText(dpP0, 100)

            sngTemp += 3.0#
        Next

        sngTemp = 0.0#

        ' Ticks 0.5 long at the right edge, at y = 3.5 + 3i (3.5 to 12.5 for 4 pleats); the last
        ' is at 3n + 0.5, which stays 1.5 below the top at 3n + 2.
        For i = 0 To iNumPleats - 1
            dpP0.X = dTabLength / 2.0#
            dpP0.Y = 3.5# + sngTemp
            dpP1.X = (dTabLength / 2.0#) - 0.5#
            dpP1.Y = dpP0.Y
            AddLineBP(dpP0, dpP1)

            dpP2.X = (dTabLength / 2.0#) - 0.5#
            dpP2.Y = dpP0.Y
            SmallCircleMarking(dpP2)

            sngTemp += 3.0#

        Next

        ' Vertical grainline at a quarter of the tab width, inset 0.5 from both ends.
        dpP0.X = dTabLength / 4.0#
        dpP0.Y = CummerbundLength - 0.5
        dpP1.X = dTabLength / 4.0#
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        dpP1.X = dTabLength / 2.0#
        dpP1.Y = 0.5
        FilledRectangleMarking(dpP1)

        dpP0.X = 2.0#
        dpP0.Y = CummerbundLength / 2.0#
        gsPieceName = "Cummerbund Pleated Section"
        DrawAccessoryText(dpP0, 100)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 1 Fabric On Fold"
        DrawSingleText(dpP0, 100)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 1 Interfacing On Fold"
        DrawSingleText(dpP0, 100)

        dpP0.X = 0.25#
        dpP0.Y = CummerbundLength / 2.0#
        DrawFoldlineText(dpP0)
        dpP0.X = 0.25#
        dpP0.Y = CummerbundLength / 3.0#
        DrawCFText(dpP0)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(100, colUFront, False)
        End If

        ' Side panel of height Width: a straight end 1.5 long centred at mid-height on x =
        ' panelWidth/2; Width 4 puts it from y 1.25 to 2.75.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = dPanelWidth / 2.0#
        dpP0.Y = udtAccess.Width / 2.0# + 0.75
        dpP1.X = dPanelWidth / 2.0#
        dpP1.Y = udtAccess.Width / 2.0# - 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = dPanelWidth / 2.0#
        dpP0.Y = udtAccess.Width / 2.0# - 0.75# + 0.5
        ' X mark 0.5 above the lower end of the short edge.
        XMarking(dpP0)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = udtAccess.Width
        AddLineBP(dpP0, dpP1)

        dpP1.X = 0.0#
        dpP1.Y = 0.5
        FilledRectangleMarking(dpP1)

        ' Arcs from the corners at x = 0 to the two ends of the short edge give the tapering
        ' sides.
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.25#
        dpP1.Y = 0.0#
        dpP2.X = dPanelWidth / 2.0#
        dpP2.Y = udtAccess.Width / 2.0# - 0.75#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0#
        dpP0.Y = udtAccess.Width
        dpP1.X = 0.25#
        dpP1.Y = udtAccess.Width
        dpP2.X = dPanelWidth / 2.0#
        dpP2.Y = udtAccess.Width / 2.0# + 0.75#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 1.0#
        dpP0.Y = udtAccess.Width - 0.5#
        dpP1.X = 1.0#
        dpP1.Y = 0.5#
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(101, colUCFront, False)
        End If

        dpP0.X = 2.0#
        dpP0.Y = udtAccess.Width / 2.0
        gsPieceName = "Side Panel"
        DrawAccessoryText(dpP0, 101)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 2 Fabric"
        DrawSingleText(dpP0, 101)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 2 Interfacing"
        DrawSingleText(dpP0, 101)

        ' Moved right by half the panel width plus 5.
        dpP0.X = dPanelWidth / 2.0# + 5.0#
        dpP0.Y = 0.0#
        SeparatePieces(101, dpP0)

        'Cummerbund Facing
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The facing joins a half-tab area left of x = 0, folded at -tabLength/2, to the same
        ' tapered end as the side panel, all at height Width.
        dpP0.X = dPanelWidth / 2.0#
        dpP0.Y = udtAccess.Width / 2.0# + 0.75
        dpP1.X = dPanelWidth / 2.0#
        dpP1.Y = udtAccess.Width / 2.0# - 0.75
        AddLineBP(dpP0, dpP1)

        ' The fold line also extends SeamAll beyond top and bottom and is tagged as the mirror
        ' line.
        dpP0.X = -(dTabLength / 2.0#)
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -(dTabLength / 2.0#)
        dpP1.Y = udtAccess.Width + udtSetting.SeamAll

        DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        dpP0.X = -(dTabLength / 2.0#)
        dpP0.Y = udtAccess.Width
        dpP1.X = 0.0#
        dpP1.Y = udtAccess.Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(dTabLength / 2.0#)
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.25#
        dpP1.Y = 0.0#
        dpP2.X = dPanelWidth / 2.0#
        dpP2.Y = udtAccess.Width / 2.0# - 0.75#
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0#
        dpP0.Y = udtAccess.Width
        dpP1.X = 0.25#
        dpP1.Y = udtAccess.Width
        dpP2.X = dPanelWidth / 2.0#
        dpP2.Y = udtAccess.Width / 2.0# + 0.75#
        AddArcBP(dpP0, dpP1, dpP2)

        ' Grainline 1 inside the fold, inset 0.5 from top and bottom.
        dpP0.X = -(dTabLength / 2.0# - 1.0#)
        dpP0.Y = udtAccess.Width - 0.5#
        dpP1.X = -(dTabLength / 2.0# - 1.0#)
        dpP1.Y = 0.5#
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(102, colUSFront, False)
        End If

        dpP0.X = -(dTabLength / 2.0# - 3.0#)
        dpP0.Y = udtAccess.Width / 2.0#

        gsPieceName = "Cummerbund Facing"
        DrawAccessoryText(dpP0, 102)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 1 Fabric On Fold"
        DrawSingleText(dpP0, 102)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 1 Interfacing On Fold"
        DrawSingleText(dpP0, 102)

        dpP0.X = -(dTabLength / 2.0# - 0.25#)
        dpP0.Y = udtAccess.Width / 2.0#
        DrawFoldlineText(dpP0)

        dpP0.X = -(dTabLength / 2.0# - 0.25#)
        dpP0.Y = 0.5#
        DrawCFText(dpP0)

        ' Moved to (panelWidth/2 + 2, -8).
        dpP0.X = dPanelWidth / 2.0# + 2.0#
        dpP0.Y = -8.0#
        SeparatePieces(102, dpP0)

        'Cummerbund Tab
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The tab is a 4 × 3 rectangle; its first edge is tagged not to be copied.
        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 0.0
        dpP1.Y = 3.0
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0.0
        dpP0.Y = 3.0
        dpP1.X = 4.0
        dpP1.Y = 3.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 4.0
        dpP0.Y = 3.0
        dpP1.X = 4.0
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 4.0
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 1.5
        dpP1.X = 3.5
        dpP1.Y = 1.5
        DrawGrainline(dpP0, dpP1)

        ' X marks 0.5 inside the top and bottom on both short ends.
        dpP0.X = 4.0
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 4.0
        dpP0.Y = 0.5
        XMarking(dpP0)

        dpP0.X = 0.0
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 0.0
        dpP0.Y = 0.5
        XMarking(dpP0)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(105, colUSBack, False)
        End If

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Cummerbund Tab"
        DrawAccessoryText(dpP0, 105)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 1 Fabric"
        DrawSingleText(dpP0, 105)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 105)

        ' Moved to (panelWidth/2 + 5, 15).
        dpP0.X = dPanelWidth / 2.0# + 5.0#
        dpP0.Y = 15.0#
        SeparatePieces(105, dpP0)

        'Cummerbund Belt
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The belt is a 10 × 3 rectangle, tagged and marked like the tab; here seams are added
        ' after the labels.
        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 0.0
        dpP1.Y = 3.0
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0.0
        dpP0.Y = 3.0
        dpP1.X = 10.0
        dpP1.Y = 3.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 10.0
        dpP0.Y = 3.0
        dpP1.X = 10.0
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 10.0
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2.0
        dpP0.Y = 1.5
        dpP1.X = 8.0
        dpP1.Y = 1.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 10.0
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 10.0
        dpP0.Y = 0.5
        XMarking(dpP0)

        dpP0.X = 0.0
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 0.0
        dpP0.Y = 0.5
        XMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Cummerbund Belt"
        DrawAccessoryText(dpP0, 104)

        dpP0.Y -= 0.625#
        gsPieceName = "Cut 1 Fabric"
        DrawSingleText(dpP0, 104)

        dpP0.Y -= 0.25#
        gsPieceName = "Cut 1 Interfacing"
        DrawSingleText(dpP0, 104)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, False)
        End If

        ' Moved to (panelWidth/2 + 5, 8): same X as the tab and side panel, at a different height.
        dpP0.X = dPanelWidth / 2.0# + 5.0#
        dpP0.Y = 8.0#
        SeparatePieces(104, dpP0)


    End Sub

End Module
