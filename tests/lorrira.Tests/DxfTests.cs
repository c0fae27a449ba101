/*
 * Builds one sample drawing, saves it with the R11 or R2000 writer, parses the file back into a
 * fresh DBase and compares the two with AssertSameGeometry. The reader is also run with
 * m_DefsOnly, which loads block definitions only, and with m_Transform, which moves the merged
 * entities. Hand-written files check that truncated or malformed input makes Parse return false
 * while unknown entities are skipped.
 */
using System;
using System.IO;
using System.Linq;
using BrariMex;
using lorrira;
using Xunit;
using static lorrira.Tests.KernelTestData;

namespace lorrira.Tests
{
    /// <summary>
    /// DXF export R11 and R2000 read back with the reader (also as a symbol library and as a
    /// merge), then the rules and error paths of writing and reading.
    /// </summary>
    public class DxfTests
    {
        /// <summary>
        /// A square of lines, an arc, a circle, three-line text with a blank line, a closed
        /// polyline and an insert of the symbol NOTCH (a line and a circle).
        /// </summary>
        private static DBase Sample()
        {
            DBase db = new DBase();
            EntList notch = new EntList { Line(0, 0, 0, 1), Circle(0, 0, 0.25) };
            db.AddSymDef("NOTCH", new Point2D(0, 0), ref notch, false);
            foreach (Entity s in Square())
            {
                Add(db, s);
            }
            Entity arc = new Arc2D(new Point2D(5, 5), 3, 0, Math.PI / 2);
            arc.SetLayer(2);
            Entity circle = Circle(20, 5, 2);
            circle.SetColor(3);
            // The two CR-LF pairs give three lines with an empty middle one; the readers place
            // them 2.1 apart, so "B" ends up at y -9.2.
            Entity text = new Text2D(new Point2D(0, -5), "A\r\n\r\nB", 2, 0);
            Insert2D ins = new Insert2D();
            ins.SetName("NOTCH");
            ins.SetPoint(0, new Point2D(10, 0));
            ins.SetAngle(Math.PI / 2);
            Polyline2D tri = new Polyline2D();
            tri.AddPoint(new Point2D(0, 20));
            tri.AddPoint(new Point2D(5, 20));
            tri.AddPoint(new Point2D(0, 25));
            tri.SetClosed(true);
            // The polyline is added last because AssertSameGeometry reads b.Last() as a Polyline2D
            // and checks that it is still closed.
            return Add(db, arc, circle, text, ins, tri);
        }

        private static DBase ReadBack(string path)
        {
            DBase back = new DBase();
            Assert.True(new DXFParse().Parse(ref back, path));
            return back;
        }

        private static void AssertSameGeometry(DBase db, DBase back, params double[] textYs)
        {
            // Kind 7 is dropped on both sides, so the pairwise loop needs equal kinds in equal
            // order only for the rest; Text2D results are checked afterwards by their y values.
            Entity[] a = db.m_EntList.Where(e => e.GetKind() != 7).ToArray();
            Entity[] b = back.m_EntList.Where(e => e.GetKind() != 7).ToArray();
            Assert.Equal(a.Select(e => e.GetKind()), b.Select(e => e.GetKind()));
            for (int i = 0; i < a.Length; i++)
            {
                Assert.Equal(a[i].GetLayer(), b[i].GetLayer());
                Assert.Equal(a[i].GetColor(), b[i].GetColor());
                // Only first x, last y and length are compared, to 9 places; the arc of radius 3
                // over π/2 must come back with length 1.5π.
                Assert.Equal(a[i].GetFirstPoint().x, b[i].GetFirstPoint().x, 9);
                Assert.Equal(a[i].GetLastPoint().y, b[i].GetLastPoint().y, 9);
                Assert.Equal(a[i].GetLength(), b[i].GetLength(), 9);
            }
            Insert2D ins = (Insert2D)b.First(e => e.GetKind() == 14);
            Assert.Equal("NOTCH", ins.GetName());
            Assert.Equal(Math.PI / 2, ins.GetAngle(), 9);
            Assert.True(((Polyline2D)b.Last()).IsClosed());
            EntList def;
            Assert.True(back.GetSymEntList(out def, "NOTCH"));
            Assert.Equal(new[] { 1, 3 }, def.Select(e => e.GetKind()));
            Text2D[] texts = back.m_EntList.OfType<Text2D>().ToArray();
            Assert.Equal(textYs, texts.Select(t => Math.Round(t.GetPoint(0).y, 9)));
            Assert.Equal("B", texts.Last().GetText());
        }

        [Fact]
        public void R11Export_ReadsBackTheSameDrawing_EveryTextLineAnEntity()
        {
            DBase db = Sample();
            string path = TempFile("r11.dxf");
            Assert.True(new DXFWriteR11().SaveDXF(ref db, path));
            // R11 output writes group codes without padding and opens with the HEADER section and
            // $ACADVER set to AC1009; CR-LF is folded first so the prefix check holds either way.
            Assert.StartsWith("0\nSECTION\n2\nHEADER\n9\n$ACADVER\n1\nAC1009", File.ReadAllText(path).Replace("\r\n", "\n"));
            // Three y values: -5 for "A", -7.1 for the empty line and -9.2 for "B", each 2.1 below
            // the last.
            AssertSameGeometry(db, ReadBack(path), -5, -7.1, -9.2);
        }

        [Fact]
        public void R2000Export_ReadsBackTheSameDrawing_WithHandlesAndLayers()
        {
            DBase db = Sample();
            string path = TempFile("r2000.dxf");
            Assert.True(new DXFWriteR2000().SaveDXF(ref db, path));
            string text = File.ReadAllText(path);
            // R2000 pads group codes and writes handles in hex: the block record 3E8 names owner 1
            // under code 330, and the block 3E9 names its record 3E8 as owner.
            Assert.Contains("BLOCK_RECORD\n  5\n3E8\n330\n1\n", text);
            Assert.Contains("BLOCK\n  5\n3E9\n330\n3E8\n", text);
            Assert.Contains("LAYER\n  5\n102\n330\n2\n100\nAcDbSymbolTableRecord\n100\nAcDbLayerTableRecord\n  2\n2\n", text);
            Assert.DoesNotContain("$CUSTOM", text);
            // Only two Text2D come back from R2000, with none for the empty line, yet "B" keeps
            // the y of the third line.
            AssertSameGeometry(db, ReadBack(path), -5, -9.2);
            DBase flat = Add(new DBase(), Line(0, 0, 10, 0));
            Assert.True(new DXFWriteR2000().SaveDXF(ref flat, path));
            Assert.DoesNotContain("Infinity", File.ReadAllText(path));
        }

        [Fact]
        public void SymbolLibraryLoadsOnlyTheBlocks_MergePlacesTheDrawingAtAPoint()
        {
            DBase db = Sample();
            string path = TempFile("lib.dxf");
            new DXFWriteR2000().SaveDXF(ref db, path);

            DBase target = Add(new DBase(), Line(0, 0, 1, 1));
            EntList old = new EntList { Circle(0, 0, 9) };
            target.AddSymDef("notch", new Point2D(), ref old, false);
            DXFParse defs = new DXFParse { m_DefsOnly = true };
            Assert.True(defs.Parse(ref target, path));
            Assert.Equal(1, target.GetCount());
            // The target keeps its single line and still has one definition: the file's NOTCH
            // replaced the lowercase notch, so names match regardless of case, and its two
            // entities replace the old circle.
            Assert.Equal(1, target.m_SymDefs.GetDefCount());
            EntList def;
            target.GetSymEntList(out def, "NOTCH");
            Assert.Equal(2, def.Count);
            Assert.True(target.m_EntitySection);

            DXFParse merge = new DXFParse { m_Transform = new Matrix().Translate(100, 50) };
            Assert.True(merge.Parse(ref target, path));
            Assert.Equal(1 + 10, target.GetCount());    // the text's two non-blank lines are two entities
            // Index 0 is the target's own line; index 2 is a merged entity whose first point lies
            // at x 0 in the file, so 100 after the translation.
            Assert.Equal(100.0, target.m_EntList[2].GetPoint(0).x, 9);
        }

        [Fact]
        public void Reader_RefusesATruncatedOrMalformedFile_AndSkipsUnknownEntities()
        {
            string cut = TempFile("cut.dxf");
            // The file stops after the LINE's last pair, with no ENDSEC or EOF, and Parse must
            // return false.
            File.WriteAllText(cut, "0\nSECTION\n2\nENTITIES\n0\nLINE\n8\n1\n10\n0\n20\n0\n11\n1\n21\n1\n");
            DBase db = new DBase();
            Assert.False(new DXFParse().Parse(ref db, cut));
            string bad = TempFile("bad.dxf");
            File.WriteAllText(bad, "X\nSECTION\n0\nEOF\n");
            Assert.False(new DXFParse().Parse(ref db, bad));
            string other = TempFile("other.dxf");
            // The SPLINE with only a layer pair is skipped; the LINE runs from (0, 0) to (3, 4) on
            // layer WALLS with colour 5.
            File.WriteAllText(other, "0\nSECTION\n2\nENTITIES\n0\nSPLINE\n8\n1\n0\nLINE\n8\nWALLS\n62\n5\n10\n0\n20\n0\n11\n3\n21\n4\n0\nENDSEC\n0\nEOF\n");
            DBase read = new DBase();
            Assert.True(new DXFParse().Parse(ref read, other));
            Assert.Equal(1, read.GetCount());
            // Length 5 is the 3-4-5 diagonal; the layer named WALLS is expected back as layer 0.
            Assert.Equal(5.0, read.m_EntList[0].GetLength(), 9);
            Assert.Equal(0, read.m_EntList[0].GetLayer());
        }

        [Fact]
        public void R2000EntityHeader_GoesToTheWriterItIsGiven()
        {
            DBase db = Sample();
            DXFWriteR2000 writer = new DXFWriteR2000();
            writer.SaveDXF(ref db, TempFile("first.dxf"));
            string path = TempFile("header.txt");
            // The handle is written in hex without a prefix, 0x500 as "500", and raised by one for
            // the header.
            int handle = 0x500;
            using (StreamWriter sw = new StreamWriter(path))
            {
                Entity e = Line(0, 0, 1, 0);
                writer.WriteEntityHeaderR2000(sw, ref db, ref e, "LINE", "AcDbLine", ref handle);
            }
            Assert.Equal("  0\nLINE\n  5\n500\n100\nAcDbEntity\n  8\n1\n 62\n1\n  6\nCONTINUOUS\n100\nAcDbLine\n", File.ReadAllText(path));
            Assert.Equal(0x501, handle);
        }

        [Fact]
        public void R11EntityProperties_UnmappedKindWritesNothing()
        {
            DBase db = new DBase();
            EntList el = new EntList();
            string path = TempFile("props.txt");
            DXFWriteR11 writer = new DXFWriteR11();
            writer.SaveDXF(ref db, TempFile("empty.dxf"));
            using (StreamWriter sw = new StreamWriter(path))
            {
                Entity picture = new Bitmap2D("x.png", new Point2D(), new Point2D(1, 1));
                // Bitmap2D has no R11 form here, so the call returns false and nothing reaches the
                // stream.
                Assert.False(writer.WriteEntityPropertiesR11(sw, ref db, ref picture, ref el));
            }
            Assert.Equal("", File.ReadAllText(path));
        }
    }
}
