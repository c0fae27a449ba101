using System;
using System.Collections.Generic;
using System.Drawing;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Geometric edits behind the trim, chamfer, fillet and offset tools, and seam allowances
    /// (an outline offset around the selected pattern piece).
    /// </summary>
    public partial class CADControl
    {
        private int m_SeamLayer = 1;
        private Color m_SeamColor = Color.Black;

        public void SetSeamAllowanceLayer(int layer)
        {
            m_SeamLayer = layer;
        }

        public void SetSeamAllowanceColor(Color c)
        {
            m_SeamColor = c;
        }

        /// <summary>Intersection of the infinite lines a0-a1 and b0-b1, or null when parallel.</summary>
        private static Point2D LineLineIntersection(Point2D a0, Point2D a1, Point2D b0, Point2D b1)
        {
            double d = (a1.x - a0.x) * (b1.y - b0.y) - (a1.y - a0.y) * (b1.x - b0.x);
            if (Math.Abs(d) < 1e-12) return null;
            double t = ((b0.x - a0.x) * (b1.y - b0.y) - (b0.y - a0.y) * (b1.x - b0.x)) / d;
            return new Point2D(a0.x + t * (a1.x - a0.x), a0.y + t * (a1.y - a0.y));
        }

        /// <summary>Replaces entity h by a copy with new end points (undoable).</summary>
        private void ReplaceLine(Entity e, Point2D p0, Point2D p1)
        {
            Entity c = e.Clone();
            c.SetPoint(0, p0);
            c.SetPoint(1, p1);
            c.SetSelected(false);
            m_DB.InitUndo(DBase.OP_MODIFY);
            m_DB.MarkOriginalUndo(ref e);
            m_DB.AddNewUndo(ref c);
            m_LastHandle = m_DB.EndOfDrawing();
        }

        /// <summary>Cuts line `target` at its crossing with `edge`, dropping the side that was picked.</summary>
        private bool TrimLineAt(int edge, int target, Point2D pick)
        {
            Entity ee = Ent(edge), te = Ent(target);
            if (!(ee is Line2D) || !(te is Line2D) || edge == target) return false;
            Point2D x = LineLineIntersection(ee.GetPoint(0), ee.GetPoint(1), te.GetPoint(0), te.GetPoint(1));
            if (x == null) return false;
            Point2D a = te.GetPoint(0), b = te.GetPoint(1);
            // Keep the end on the other side of the crossing from the pick.
            double ta = (pick.x - x.x) * (a.x - x.x) + (pick.y - x.y) * (a.y - x.y);
            if (ta > 0) ReplaceLine(te, x, b);
            else ReplaceLine(te, a, x);
            return true;
        }

        /// <summary>
        /// Joins two picked lines at a corner: a chamfer (cut back by the chamfer distances and
        /// joined by a line) or a fillet (joined by an arc of the fillet radius). The picked side
        /// of each line is kept.
        /// </summary>
        private bool CornerLines(int h1, Point2D pick1, int h2, Point2D pick2, bool fillet)
        {
            Entity e1 = Ent(h1), e2 = Ent(h2);
            if (!(e1 is Line2D) || !(e2 is Line2D) || h1 == h2) return false;
            Point2D x = LineLineIntersection(e1.GetPoint(0), e1.GetPoint(1), e2.GetPoint(0), e2.GetPoint(1));
            if (x == null) return false;
            // Unit directions from the corner towards the kept (picked) parts.
            Point2D far1 = FarEnd(e1, x, pick1), far2 = FarEnd(e2, x, pick2);
            double a1 = Math2D.Angle(x, far1), a2 = Math2D.Angle(x, far2);
            Point2D c1, c2;
            if (fillet)
            {
                double half = Math.Abs(NormAngle(a2 - a1 + Math.PI) - Math.PI) / 2;
                if (half < 1e-9) return false;
                double t = m_FilletRadius / Math.Tan(half);
                c1 = Math2D.PolarPoint(x, t, a1);
                c2 = Math2D.PolarPoint(x, t, a2);
            }
            else
            {
                c1 = Math2D.PolarPoint(x, m_ChamferDist1, a1);
                c2 = Math2D.PolarPoint(x, m_ChamferDist2, a2);
            }
            ReplaceLine(e1, c1, far1);
            e2 = Ent(h2);
            ReplaceLine(e2, c2, far2);
            if (fillet && m_FilletRadius > 0)
            {
                double bis = Math.Atan2(Math.Sin(a1) + Math.Sin(a2), Math.Cos(a1) + Math.Cos(a2));
                double half = Math.Abs(NormAngle(a2 - a1 + Math.PI) - Math.PI) / 2;
                double dc = m_FilletRadius / Math.Sin(half);
                Point2D centre = Math2D.PolarPoint(x, dc, bis);
                Point2D mid = Math2D.PolarPoint(centre, m_FilletRadius, bis + Math.PI);
                AddArc(c1.x, c1.y, mid.x, mid.y, c2.x, c2.y);
            }
            else if (!fillet)
            {
                AddLine(c1.x, c1.y, c2.x, c2.y);
            }
            return true;
        }

        private static Point2D FarEnd(Entity line, Point2D corner, Point2D pick)
        {
            Point2D a = line.GetPoint(0), b = line.GetPoint(1);
            double da = (a.x - corner.x) * (pick.x - corner.x) + (a.y - corner.y) * (pick.y - corner.y);
            double db = (b.x - corner.x) * (pick.x - corner.x) + (b.y - corner.y) * (pick.y - corner.y);
            return da >= db ? a : b;
        }

        /// <summary>A copy of line, arc or circle h at distance d on the side of `side`.</summary>
        private bool OffsetEntity(int h, double d, Point2D side)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            if (e is Line2D)
            {
                Point2D a = e.GetPoint(0), b = e.GetPoint(1);
                double ang = Math2D.Angle(a, b);
                double nx = -Math.Sin(ang), ny = Math.Cos(ang);
                if ((side.x - a.x) * nx + (side.y - a.y) * ny < 0) { nx = -nx; ny = -ny; }
                Entity c = e.Clone(new Matrix().Translate(nx * d, ny * d));
                c.SetSelected(false);
                AddAsIs(c);
                return true;
            }
            if (e is Arc2D || e is Circle2D)
            {
                Point2D c0 = e.GetCenter();
                double r = e is Arc2D ? ((Arc2D)e).GetRadius() : c0.Distance(e.GetPoint(1));
                double nr = side.Distance(c0) > r ? r + d : r - d;
                if (nr <= 0) return false;
                Entity c = e.Clone(new Matrix().Scale(nr / r, nr / r, c0));
                c.SetSelected(false);
                AddAsIs(c);
                return true;
            }
            return false;
        }

        /// <summary>
        /// Seam allowance: the outline of the selected lines and arcs (chained end to end)
        /// offset outwards by d, drawn as lines on the seam allowance layer and colour.
        /// With mitre the outside corners are mitred (a corner so sharp that its mitre would lie more than
        /// four allowances out is cut square), otherwise they are cut square at distance d; inside corners
        /// take the offset lines' meeting point.
        /// An open chain (a piece whose fold or hem is not selected) is offset along the chain
        /// only; each open end stops square and is joined back to the chain's end point.
        /// </summary>
        public bool CreateSeamAllowanceFromSelected(double d, bool mitre)
        {
            List<Point2D> chain;
            List<Point2D> outline = SeamOutline(d, mitre, out chain);
            if (outline == null) return false;
            if (chain != null)
            {
                outline.Insert(0, chain[0]);
                outline.Add(chain[chain.Count - 1]);
            }
            AddSeamLines(outline, chain == null);
            return true;
        }

        /// <summary>
        /// As CreateSeamAllowanceFromSelected, but the allowance is one closed outline entity
        /// (so it has an area and can be filled).
        /// </summary>
        public bool CreateSeamAllowanceWithAreaFromSelected(double d, bool mitre)
        {
            List<Point2D> chain;
            List<Point2D> outline = SeamOutline(d, mitre, out chain);
            if (outline == null) return false;
            if (chain != null)
            {
                // Open chain: the band from one chain end along the offset to the other end,
                // back along the chain itself.
                outline.Insert(0, chain[0]);
                for (int i = chain.Count - 1; i > 0; i--) outline.Add(chain[i]);
            }
            Polyline2D pl = new Polyline2D();
            foreach (Point2D p in outline) pl.AddPoint(p);
            pl.SetClosed(true);
            pl.SetLayer(m_SeamLayer);
            pl.SetColor(m_SeamColor.ToArgb());
            pl.SetWidth(m_NewLineWidth);
            AddAsIs(pl);
            OnDrawingModified();
            return true;
        }

        private void AddSeamLines(List<Point2D> outline, bool closed)
        {
            int saveLayer = m_NewLayer;
            Color saveColor = m_NewColor;
            m_NewLayer = m_SeamLayer;
            m_NewColor = m_SeamColor;
            for (int i = 0; i < (closed ? outline.Count : outline.Count - 1); i++)
            {
                Point2D a = outline[i], b = outline[(i + 1) % outline.Count];
                AddLine(a.x, a.y, b.x, b.y);
            }
            m_NewLayer = saveLayer;
            m_NewColor = saveColor;
            OnDrawingModified();
        }

        /// <summary>
        /// The offset outline of the selected lines and arcs. For an open chain, `chain` is the
        /// chain's points (oriented so the offset lies outside the chain and its chord) and the
        /// outline runs from the first end's offset to the last end's; for a closed one it is null.
        /// </summary>
        private List<Point2D> SeamOutline(double d, bool mitre, out List<Point2D> chain)
        {
            chain = null;
            EntList sel = new EntList();
            foreach (Entity e in SelectedEntities())
                if (e is Line2D || e is Arc2D) sel.Add(e);
            if (sel.Count == 0) return null;
            HashSet<int> layers = new HashSet<int>();
            foreach (Entity e in sel) layers.Add(e.GetLayer());
            EntList noSort, sorted;
            double gap;
            Point2D minPt;
            double eps = m_DB.m_EntitySortEpsilon;
            DBase db = m_DB;
            Predicate<Point2D> free = p => sel.FindAll(o => o.GetFirstPoint().Distance(p) < eps || o.GetLastPoint().Distance(p) < eps).Count == 1;
            // A line or arc whose ends meet no other one's end (a fold line or mark in the piece's layer and
            // colour) lying within the extents of the joined ones, the piece's outline, stays out of it.
            Predicate<Entity> loose = l => free(l.GetFirstPoint()) && free(l.GetLastPoint());
            BRect2D piece = new BRect2D();
            foreach (Entity e in sel.FindAll(o => !loose(o))) piece = piece + e.GetBounds(ref db);
            foreach (Entity e in sel.FindAll(loose))
                if (piece.Inside((e.GetFirstPoint() + e.GetLastPoint()) / 2)) sel.Remove(e);
            // An open chain is sorted from one of its free ends, so the whole of it links up.
            Point2D start = sel[0].GetFirstPoint();
            foreach (Entity e in sel)
                foreach (Point2D p in new[] { e.GetFirstPoint(), e.GetLastPoint() })
                    if (free(p)) start = p;
            if (!m_DB.SortEntList(ref sel, start, false, ref layers, false, out noSort, out sorted, out gap, out minPt)
                || sorted == null || sorted.Count == 0)
                sorted = sel;
            else
                start = sorted[0].GetFirstPoint();
            // The path as points (arcs sampled), counter-clockwise, each entity taken the way the
            // chain runs (reversed where its end meets the chain's end so far, or its start for the
            // first): the sort leaves them so, but where it fails (a gap) they come as drawn.
            List<Point2D> path = new List<Point2D>();
            foreach (Entity e in sorted)
            {
                Point2DArray pts = e is Arc2D ? e.GeneratePoints(ref db, 0.05) : new Point2DArray { e.GetFirstPoint(), e.GetLastPoint() };
                Point2D end = path.Count == 0 ? start : path[path.Count - 1];
                if (pts[pts.Count - 1].Distance(end) < pts[0].Distance(end)) pts.Reverse();
                foreach (Point2D p in pts)
                    if (path.Count == 0 || path[path.Count - 1].Distance(p) > 1e-9) path.Add(p);
            }
            bool open = path.Count > 1 && path[0].Distance(path[path.Count - 1]) >= eps;
            if (!open && path.Count > 1) path.RemoveAt(path.Count - 1);
            if (path.Count < (open ? 2 : 3)) return null;
            // CCW for the closed outline, or for the chain closed by its chord when open.
            if (GeomUtils.IsClockwise(path)) path.Reverse();
            // Offset each edge to the right of the travel direction (outside of a CCW outline).
            int n = path.Count;
            List<Point2D> result = new List<Point2D>();
            for (int i = 0; i < n; i++)
            {
                if (open && (i == 0 || i == n - 1))
                {
                    // An open end stops on the normal through the chain's end point.
                    Point2D ne = i == 0 ? RightNormal(path[0], path[1]) : RightNormal(path[n - 2], path[n - 1]);
                    result.Add(new Point2D(path[i].x + ne.x * d, path[i].y + ne.y * d));
                    continue;
                }
                Point2D p0 = path[(i + n - 1) % n], p1 = path[i], p2 = path[(i + 1) % n];
                Point2D n0 = RightNormal(p0, p1), n1 = RightNormal(p1, p2);
                Point2D a0 = new Point2D(p0.x + n0.x * d, p0.y + n0.y * d), a1 = new Point2D(p1.x + n0.x * d, p1.y + n0.y * d);
                Point2D b0 = new Point2D(p1.x + n1.x * d, p1.y + n1.y * d), b1 = new Point2D(p2.x + n1.x * d, p2.y + n1.y * d);
                Point2D x = LineLineIntersection(a0, a1, b0, b1);
                if (x == null) { result.Add(a1); continue; }
                // An inside corner (the outline turns right) takes the offset lines' meeting point; at an outside
                // one a mitre more than four allowances out (a sharp corner) would run far past the piece: cut square.
                bool inside = (p1.x - p0.x) * (p2.y - p1.y) - (p1.y - p0.y) * (p2.x - p1.x) < 0;
                if (inside || x.Distance(p1) <= d * (mitre ? 4 : 1.0001)) result.Add(x);
                else { result.Add(a1); result.Add(b0); }
            }
            if (open) chain = path;
            return result;
        }

        private static Point2D RightNormal(Point2D a, Point2D b)
        {
            double ang = Math2D.Angle(a, b);
            return new Point2D(Math.Sin(ang), -Math.Cos(ang));
        }
    }
}
