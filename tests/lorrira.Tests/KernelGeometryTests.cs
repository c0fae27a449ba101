/*
 * Checks command lookup, circle measurements, and how single entities transform, measure hit
 * distance and paint on a GDI+ bitmap.
 */
using System;
using System.Drawing;
using lorrira;
using Xunit;
using static lorrira.Tests.KernelTestData;

namespace lorrira.Tests
{
    /// <summary>
    /// Command shortcuts, circle geometry, then the entity rules the control relies on:
    /// transforms, hit distances and drawing.
    /// </summary>
    public class KernelGeometryTests
    {
        [Fact]
        public void ShortcutLookup_IgnoresCase_UnknownIsZero()
        {
            CommandMgr cm = new CommandMgr();
            // Lookup ignores case, returns 0 for an unknown name and throws NullReferenceException
            // for null.
            Assert.Equal(2120, cm.FindIDByCmdName("li"));
            Assert.Equal(1111, cm.FindIDByCmdName("OS"));
            Assert.Equal(2277, cm.FindIDByCmdName("zs"));
            Assert.Equal(0, cm.FindIDByCmdName("XX"));
            cm.Add(9998, "QQ", "QTool");
            Assert.Equal("QTool", cm.FindToolNameDByCmdName("qq"));
            // A shortcut added with a tool name returns it; a built-in shortcut such as "li"
            // returns an empty tool name.
            Assert.Equal("", cm.FindToolNameDByCmdName("li"));
            Assert.Throws<NullReferenceException>(() => cm.FindIDByCmdName(null));
        }

        [Fact]
        public void Circle_LengthAreaPointsBoundsAndDistance()
        {
            DBase db = new DBase();
            // The second point sets radius 2, so length 2π·2 and area π·2² are both 4π.
            Circle2D c = new Circle2D(new Point2D(0, 0), new Point2D(2, 0));
            Assert.Equal(4 * Math.PI, c.GetLength(), 9);
            Assert.Equal(4 * Math.PI, c.GetArea(ref db), 9);
            Point2D p = null;
            // Eval at 0.5 is halfway round, which for radius 2 about the origin gives (-2, 0).
            Assert.True(c.Eval(ref p, 0.5));
            Assert.Equal(-2.0, p.x, 9);
            Assert.Equal(12, c.GeneratePoints(ref db, 0.1).Count);
            BRect2D r = c.GetBounds(ref db);
            Assert.Equal(-2.0, r.Min().x, 9);
            Assert.Equal(2.0, r.Max().y, 9);
            Assert.Equal(3.0, c.DistanceToPoint(ref db, new Point2D(5, 0)), 9);
            Entity moved = c.Clone(new Matrix().Translate(1, 1));
            Assert.Equal(1.0, moved.GetCenter().x);
        }

        [Fact]
        public void Transforms_MirrorTurnsAnArcAround_RotateTurnsTextAndInserts()
        {
            DBase db = new DBase();
            Arc2D arc = new Arc2D(new Point2D(0, 0), 1, 0, Math.PI / 2);
            // Mirroring about the y axis turns the quarter arc clockwise, keeps its length π/2 and
            // moves its first point from (1, 0) to (-1, 0).
            Arc2D mirrored = (Arc2D)arc.Clone(new Matrix().Mirror(new Point2D(0, 0), new Point2D(0, 1)));
            Assert.False(mirrored.IsCounterClockwise());
            Assert.Equal(Math.PI / 2, mirrored.GetLength(), 9);
            Assert.Equal(-1.0, mirrored.GetFirstPoint().x, 9);

            Matrix turn = new Matrix().Rotate(Math.PI / 2, new Point2D(0, 0));
            // Rotating 90° about the origin moves the text's point from (1, 0) to (0, 1) and adds
            // π/2 to its angle.
            Text2D text = (Text2D)new Text2D(new Point2D(1, 0), "T", 1, 0).Clone(turn);
            Assert.Equal(Math.PI / 2, text.GetAngle(), 9);
            Assert.Equal(1.0, text.GetPoint(0).y, 9);

            // Scaling by 3 about (1, 0) sends x 0 to 1 + 3·(0 − 1) = -2.
            Entity scaled = new Line2D(new Point2D(0, 0), new Point2D(1, 0)).Clone(new Matrix().Scale(3, 3, new Point2D(1, 0)));
            Assert.Equal(-2.0, scaled.GetPoint(0).x, 9);
        }

        [Fact]
        public void HitDistances_ArcOutsideItsSweepMeasuresToTheEnds_TextInsideIsZero()
        {
            DBase db = new DBase();
            Arc2D arc = new Arc2D(new Point2D(0, 0), 1, 0, Math.PI / 2);
            // (2, 0) lies at the start of the sweep, 1 outside the radius; (0, -1) is outside the
            // sweep, so its distance is to the nearer end (1, 0), √2.
            Assert.Equal(1.0, arc.DistanceToPoint(ref db, new Point2D(2, 0)), 9);
            Assert.Equal(Math.Sqrt(2), arc.DistanceToPoint(ref db, new Point2D(0, -1)), 9);
            Text2D text = new Text2D(new Point2D(0, 0), "ABC", 1, 0);
            Assert.Equal(0.0, text.DistanceToPoint(ref db, new Point2D(1, 0.5)), 9);
            Polyline2D pl = new Polyline2D();
            pl.AddPoint(new Point2D(0, 0));
            pl.AddPoint(new Point2D(4, 0));
            pl.AddPoint(new Point2D(0, 3));
            pl.SetClosed(true);
            Assert.Equal(12.0, pl.GetLength(), 9);
        }

        [Fact]
        public void Draw_PaintsTheEntitiesOnABitmap_InTheirColours()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0), Circle(5, 5, 2));
            db.m_EntList[1].SetColor(5);
            Entity dashed = Line(0, 10, 10, 10);
            dashed.SetLineType(3);
            Add(db, dashed);
            db.SetPipeline(new Point2D(0, 0), 220, 220);
            // 220 pixels span world -1 to 21, so 10 pixels per unit, and 100 pixels from (0, 10)
            // cover the whole 10-unit dashed line.
            db.m_Pipeline.SetWorld2D(new Point2D(0, 220), new Point2D(220, 0), new Point2D(-1, -1), new Point2D(21, 21));
            using (Bitmap bmp = new Bitmap(220, 220))
            {
                Graphics g = Graphics.FromImage(bmp);
                g.Clear(Color.White);
                Matrix M = new Matrix();
                foreach (Entity e in db.m_EntList)
                {
                    e.Draw(ref g, ref db, ref db.m_Pipeline, M);
                }
                g.Dispose();
                Point onLine = db.m_Pipeline.WorldToScreen(new Point2D(5, 0));
                Point onRim = db.m_Pipeline.WorldToScreen(new Point2D(5, 7));
                // The default-colour line is expected in red and colour 5 in blue, sampled on the
                // line and at the circle's top (5, 7).
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(onLine.X, onLine.Y).ToArgb());
                Assert.Equal(Color.Blue.ToArgb(), bmp.GetPixel(onRim.X, onRim.Y).ToArgb());
                int inked = 0;
                Point from = db.m_Pipeline.WorldToScreen(new Point2D(0, 10));
                for (int x = from.X; x < from.X + 100; x++)
                {
                    if (bmp.GetPixel(x, from.Y).ToArgb() != Color.White.ToArgb()) inked++;
                }
                // Linetype 3 must leave part of the scan white: between 40 and 95 of the 100
                // pixels inked.
                Assert.InRange(inked, 40, 95);
            }
        }
    }
}
