/*
 * Writes DXF entity data as group-code/value line pairs through Pair, with numbers formatted by
 * Num and angles by Degrees. For each entity, a caller writes WriteProperties first and then
 * WriteEntityPointsAndSettings, which picks a group layout by entity kind. Polylines are written
 * either as an R11 POLYLINE/VERTEX/SEQEND sequence or as an R2000 LWPOLYLINE. The three readonly
 * strings hold fixed R2000 section text, already in the same padded-code layout. The $CUSTOM_
 * tokens in them are placeholders that must be replaced before the text is valid DXF.
 */
using System;
using System.Globalization;
using System.IO;

namespace lorrira
{
    /// <summary>
    /// What the two DXF writers share: the common entity properties, the points and settings of
    /// each kind, and the fixed parts of an R2000 file. Group codes are written right-aligned in
    /// three places, numbers in the invariant culture.
    /// </summary>
    public class DXFUtils
    {
        public DXFUtils()
        {
        }

        private static void Pair(StreamWriter writer, int code, string value)
        {
            // Pads the code to width three, for example 8 becomes "  8" while 100 stays "100",
            // which matches the layout of the template strings.
            writer.WriteLine(code.ToString().PadLeft(3));
            writer.WriteLine(value);
        }

        private static string Num(double d)
        {
            // The "R" format gives a value that parses back to the same double, and the invariant
            // culture keeps '.' as the decimal separator on any machine locale.
            return d.ToString("R", CultureInfo.InvariantCulture);
        }

        private static string Degrees(double radians)
        {
            // Normalizes the angle into [0, 360). For example, -pi/2 gives -90 and then 270, and
            // 2pi gives 360 and then 0.
            double d = radians * 180.0 / Math.PI;
            while (d < 0) d += 360.0;
            while (d >= 360.0) d -= 360.0;
            return Num(d);
        }

        /// <summary>
        /// Layer number (8), colour index (62) and linetype name (6; CONTINUOUS for 0).
        /// </summary>
        public void WriteProperties(StreamWriter writer, ref DBase DB, ref Entity e)
        {
            Pair(writer, 8, e.GetLayer().ToString());
            Pair(writer, 62, e.GetColor().ToString());
            // Linetype numbers are 1-based indexes into DB.m_Linetypes, so lt = 2 reads
            // m_Linetypes[1]. Zero or any out-of-range number falls back to CONTINUOUS.
            int lt = e.GetLineType();
            Pair(writer, 6, lt > 0 && lt <= DB.m_Linetypes.Count ? DB.m_Linetypes[lt - 1].m_Name : "CONTINUOUS");
        }

        /// <summary>
        /// x under code, y under code + 10 and z = 0 under code + 20.
        /// </summary>
        public void WritePoint(StreamWriter writer, int code, Point2D p)
        {
            Pair(writer, code, Num(p.x));
            Pair(writer, code + 10, Num(p.y));
            // Points are 2D, so z is written as a literal 0.
            Pair(writer, code + 20, "0");
        }

        /// <summary>
        /// The groups after the properties, by kind: LINE 10/11; POINT 10; CIRCLE 10/40; ARC
        /// 10/40, (R2000: 100 AcDbArc), 50/51 counter-clockwise in degrees; TEXT 10/40/1/50,
        /// (R2000: 100 AcDbText); INSERT 2/10/41/42/50; a polyline as R11 POLYLINE with VERTEX
        /// entities and SEQEND, or as R2000 LWPOLYLINE 90/70/10-20.
        /// </summary>
        public void WriteEntityPointsAndSettings(StreamWriter writer, ref DBase DB, ref Entity e, ref EntList el, bool isR2000)
        {
            switch (e.GetKind())
            {
                case 1:
                    WritePoint(writer, 10, e.GetPoint(0));
                    WritePoint(writer, 11, e.GetPoint(1));
                    break;
                case 2:
                    WritePoint(writer, 10, e.GetPoint(0));
                    break;
                case 3:
                    WritePoint(writer, 10, e.GetPoint(0));
                    // The radius is the distance from point 0 to point 1, taken from the points
                    // rather than from a stored value.
                    Pair(writer, 40, Num(Math2D.Dist(e.GetPoint(0), e.GetPoint(1))));
                    break;
                case 8:
                    {
                        Arc2D arc = (Arc2D)e;
                        WritePoint(writer, 10, arc.GetCenter());
                        Pair(writer, 40, Num(arc.GetRadius()));
                        if (isR2000)
                        {
                            Pair(writer, 100, "AcDbArc");
                        }
                        // DXF arcs run counter-clockwise from code 50 to code 51, so a clockwise
                        // arc is written with its ends swapped. For example, a clockwise arc from
                        // 90 degrees to 0 degrees is written as 50 = 0 and 51 = 90, which is the
                        // same curve.
                        bool ccw = arc.IsCounterClockwise();
                        Pair(writer, 50, Degrees(ccw ? arc.GetStartAngle() : arc.GetEndAngle()));
                        Pair(writer, 51, Degrees(ccw ? arc.GetEndAngle() : arc.GetStartAngle()));
                    }
                    break;
                case 7:
                    {
                        Text2D text = (Text2D)e;
                        WritePoint(writer, 10, text.GetPoint(0));
                        Pair(writer, 40, Num(text.GetHeight()));
                        Pair(writer, 1, text.GetText());
                        Pair(writer, 50, Degrees(text.GetAngle()));
                        if (isR2000)
                        {
                            Pair(writer, 100, "AcDbText");
                        }
                    }
                    break;
                case 14:
                    {
                        Insert2D ins = (Insert2D)e;
                        Pair(writer, 2, ins.GetName());
                        WritePoint(writer, 10, ins.GetPoint(0));
                        Pair(writer, 41, Num(ins.GetScaleX()));
                        Pair(writer, 42, Num(ins.GetScaleY()));
                        Pair(writer, 50, Degrees(ins.GetAngle()));
                    }
                    break;
                // Kind 19 is handled here although it has no name in CADDefs.Kind; the cast to
                // Polyline2D assumes that kind.
                case 19:
                    {
                        Polyline2D pl = (Polyline2D)e;
                        int n = pl.GetPointCount();
                        if (isR2000)
                        {
                            // Code 90 is the vertex count and code 70 is the closed flag (1 or 0).
                            // Each vertex then gets only codes 10 and 20, with no z.
                            Pair(writer, 90, n.ToString());
                            Pair(writer, 70, pl.IsClosed() ? "1" : "0");
                            for (int i = 0; i < n; i++)
                            {
                                Pair(writer, 10, Num(pl.GetPoint(i).x));
                                Pair(writer, 20, Num(pl.GetPoint(i).y));
                            }
                        }
                        else
                        {
                            // Code 66 = 1 announces that VERTEX entities follow. The POLYLINE's
                            // own location is a dummy origin point. Each vertex repeats the
                            // parent's properties, and SEQEND, written with the parent's layer,
                            // ends the sequence.
                            Pair(writer, 66, "1");
                            Pair(writer, 70, pl.IsClosed() ? "1" : "0");
                            WritePoint(writer, 10, new Point2D());
                            for (int i = 0; i < n; i++)
                            {
                                Pair(writer, 0, "VERTEX");
                                WriteProperties(writer, ref DB, ref e);
                                WritePoint(writer, 10, pl.GetPoint(i));
                            }
                            Pair(writer, 0, "SEQEND");
                            Pair(writer, 8, e.GetLayer().ToString());
                        }
                    }
                    break;
            }
        }

        /// <summary>
        /// HEADER, CLASSES and TABLES up to the open BLOCK_RECORD table. The writer fills the
        /// $CUSTOM_ values and the layer table, then adds a record per symbol and closes it.
        /// Fixed handles stay below 100 (hex) and clear of 2 (the layer table).
        /// </summary>
        public readonly string dxfR2000SectionOne = @"  0
SECTION
  2
HEADER
  9
$ACADVER
  1
AC1015
  9
$HANDSEED
  5
FFFFF
  9
$EXTMIN
 10
$CUSTOM_EXTMIN_X
 20
$CUSTOM_EXTMIN_Y
 30
0
  9
$EXTMAX
 10
$CUSTOM_EXTMAX_X
 20
$CUSTOM_EXTMAX_Y
 30
0
  9
$LIMMIN
 10
$CUSTOM_LIMMIN_X
 20
$CUSTOM_LIMMIN_Y
  9
$LIMMAX
 10
$CUSTOM_LIMMAX_X
 20
$CUSTOM_LIMMAX_Y
  0
ENDSEC
  0
SECTION
  2
CLASSES
  0
ENDSEC
  0
SECTION
  2
TABLES
  0
TABLE
  2
VPORT
  5
8
330
0
100
AcDbSymbolTable
 70
1
  0
VPORT
  5
29
330
8
100
AcDbSymbolTableRecord
100
AcDbViewportTableRecord
  2
*ACTIVE
 70
0
 10
0
 20
0
 11
1
 21
1
 12
$CUSTOM_CENTER_X
 22
$CUSTOM_CENTER_Y
 13
0
 23
0
 14
10
 24
10
 15
10
 25
10
 16
0
 26
0
 36
1
 17
0
 27
0
 37
0
 40
$CUSTOM_HEIGHT
 41
$CUSTOM_ASPECT
 42
50
 43
0
 44
0
 50
0
 51
0
 71
0
 72
100
 73
1
 74
3
 75
0
 76
0
 77
0
 78
0
  0
ENDTAB
  0
TABLE
  2
LTYPE
  5
5
330
0
100
AcDbSymbolTable
 70
3
  0
LTYPE
  5
14
330
5
100
AcDbSymbolTableRecord
100
AcDbLinetypeTableRecord
  2
ByBlock
 70
0
  3

 72
65
 73
0
 40
0
  0
LTYPE
  5
15
330
5
100
AcDbSymbolTableRecord
100
AcDbLinetypeTableRecord
  2
ByLayer
 70
0
  3

 72
65
 73
0
 40
0
  0
LTYPE
  5
16
330
5
100
AcDbSymbolTableRecord
100
AcDbLinetypeTableRecord
  2
CONTINUOUS
 70
0
  3

 72
65
 73
0
 40
0
  0
ENDTAB
$CUSTOM_LAYER_TABLE
  0
TABLE
  2
STYLE
  5
3
330
0
100
AcDbSymbolTable
 70
1
  0
STYLE
  5
11
330
3
100
AcDbSymbolTableRecord
100
AcDbTextStyleTableRecord
  2
Standard
 70
0
 40
0
 41
1
 50
0
 71
0
 42
0.2
  3
txt
  4

  0
ENDTAB
  0
TABLE
  2
VIEW
  5
6
330
0
100
AcDbSymbolTable
 70
0
  0
ENDTAB
  0
TABLE
  2
UCS
  5
7
330
0
100
AcDbSymbolTable
 70
0
  0
ENDTAB
  0
TABLE
  2
APPID
  5
9
330
0
100
AcDbSymbolTable
 70
1
  0
APPID
  5
12
330
9
100
AcDbSymbolTableRecord
100
AcDbRegAppTableRecord
  2
ACAD
 70
0
  0
ENDTAB
  0
TABLE
  2
DIMSTYLE
  5
A
330
0
100
AcDbSymbolTable
100
AcDbDimStyleTable
 70
0
  0
ENDTAB
  0
TABLE
  2
BLOCK_RECORD
  5
1
330
0
100
AcDbSymbolTable
 70
2
  0
BLOCK_RECORD
  5
1F
330
1
100
AcDbSymbolTableRecord
100
AcDbBlockTableRecord
  2
*Model_Space
  0
BLOCK_RECORD
  5
1B
330
1
100
AcDbSymbolTableRecord
100
AcDbBlockTableRecord
  2
*Paper_Space";

        /// <summary>
        /// The BLOCKS section's start with the model and paper space blocks.
        /// </summary>
        public readonly string dxfR2000BlocksSectionStart = @"  0
SECTION
  2
BLOCKS
  0
BLOCK
  5
20
330
1F
100
AcDbEntity
  8
0
100
AcDbBlockBegin
  2
*Model_Space
 70
0
 10
0
 20
0
 30
0
  3
*Model_Space
  1

  0
ENDBLK
  5
21
330
1F
100
AcDbEntity
  8
0
100
AcDbBlockEnd
  0
BLOCK
  5
1C
330
1B
100
AcDbEntity
 67
1
  8
0
100
AcDbBlockBegin
  2
*Paper_Space
 70
0
 10
0
 20
0
 30
0
  3
*Paper_Space
  1

  0
ENDBLK
  5
1D
330
1B
100
AcDbEntity
 67
1
  8
0
100
AcDbBlockEnd";

        /// <summary>
        /// The OBJECTS section: root dictionary, group dictionary and the plot style F that the
        /// layers name.
        /// </summary>
        public readonly string dxfR2000Objects = @"  0
SECTION
  2
OBJECTS
  0
DICTIONARY
  5
C
330
0
100
AcDbDictionary
281
1
  3
ACAD_GROUP
350
D
  3
ACAD_PLOTSTYLENAME
350
E
  0
DICTIONARY
  5
D
330
C
100
AcDbDictionary
281
1
  0
ACDBDICTIONARYWDFLT
  5
E
330
C
100
AcDbDictionary
281
1
  3
Normal
350
F
100
AcDbDictionaryWithDefault
340
F
  0
ACDBPLACEHOLDER
  5
F
330
E
  0
ENDSEC";
    }
}
