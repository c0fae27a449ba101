using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Selection (through the kernel's SelMgr filter: while it is active only entities that
    /// match pass; locked layers never pass; picks and windows skip hidden layers) and the edits that work
    /// on the selection. Moves, rotations and the like go through DBase's undoable transform,
    /// which erases the originals and adds transformed copies, so the selection then holds new
    /// handles.
    /// </summary>
    public partial class CADControl
    {
        #region Selection filter

        /// <summary>Filter by kind, layer, colour (-1 = any), line type and width; -1 = any.</summary>
        public bool SetSelectionFilter(int kind, int layer, int color, int lineType, int width)
        {
            m_DB.m_SelMgr.SetFilter(kind, layer, color, lineType, width);
            return true;
        }

        public bool SetSelectionFilter(int kind, int layer, Color color, int lineType, int width)
        {
            return SetSelectionFilter(kind, layer, color.ToArgb(), lineType, width);
        }

        public bool SetSelectionFilterByRGB(int kind, int layer, int r, int g, int b, int lineType, int width)
        {
            return SetSelectionFilter(kind, layer, Color.FromArgb(r, g, b), lineType, width);
        }

        public void SetSelectionFilterActive(bool active)
        {
            m_DB.m_SelMgr.m_FilterActive = active;
        }

        public void ClearSelectionFilter()
        {
            m_DB.m_SelMgr.ClearFilter();
        }

        private bool Selectable(Entity e)
        {
            DBase db = m_DB;
            return !e.IsErased() && m_DB.m_SelMgr.PassSelectTest(ref db, ref e);
        }

        #endregion

        #region Selecting

        internal List<Entity> SelectedEntities()
        {
            EntList el = new EntList();
            m_DB.GetSelectedEntities(ref el);
            return el;
        }

        public bool SelectAll()
        {
            bool any = false;
            foreach (Entity e in m_DB.m_EntList)
            {
                if (Selectable(e)) { e.SetSelected(true); any = true; }
            }
            Invalidate();
            return any;
        }

        public bool DeSelectAll()
        {
            DBase db = m_DB;
            m_DB.m_SelMgr.ClearSelection(ref db);
            Invalidate();
            return true;
        }

        /// <summary>Selected entities become unselected and the selectable others selected.</summary>
        public bool ReverseSelection()
        {
            foreach (Entity e in m_DB.m_EntList)
            {
                if (e.IsErased()) continue;
                if (e.IsSelected()) e.SetSelected(false);
                else if (Selectable(e)) e.SetSelected(true);
            }
            Invalidate();
            return true;
        }

        public bool SetSelected(int h, bool selected)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            if (selected && !Selectable(e)) return false;
            e.SetSelected(selected);
            Invalidate();
            return true;
        }

        public int GetSelectionCount()
        {
            return SelectedEntities().Count;
        }

        public bool IsAnythingSelected()
        {
            return m_DB.IsAnythingSelected();
        }

        /// <summary>Selects the entities wholly inside the box.</summary>
        public bool SelectWindow(double x0, double y0, double x1, double y1)
        {
            return SelectByBox(x0, y0, x1, y1, false);
        }

        /// <summary>Selects the entities inside or crossing the box.</summary>
        public bool SelectCrossing(double x0, double y0, double x1, double y1)
        {
            return SelectByBox(x0, y0, x1, y1, true);
        }

        private bool SelectByBox(double x0, double y0, double x1, double y1, bool crossing)
        {
            BRect2D box = new BRect2D(new Point2D(Math.Min(x0, x1), Math.Min(y0, y1)), new Point2D(Math.Max(x0, x1), Math.Max(y0, y1)));
            DBase db = m_DB;
            bool any = false;
            foreach (Entity e in m_DB.m_EntList)
            {
                if (!Selectable(e) || !m_DB.LayerOK(e.GetLayer())) continue;
                BRect2D r = e.GetBounds(ref db);
                if (r.IsEmpty()) continue;
                bool inside = box.Inside(r.Min()) && box.Inside(r.Max());
                bool hit = inside || (crossing && r.Intersect(ref box) && e.IntersectRect(ref db, ref box));
                if (hit) { e.SetSelected(true); any = true; }
            }
            Invalidate();
            return any;
        }

        /// <summary>Selects the entity at (x,y) (added to the selection) and raises SelectObjectEvent.</summary>
        public bool SelectObject(double x, double y)
        {
            return PickSelect(new Point2D(x, y), true, false);
        }

        /// <summary>
        /// A pick: the entity at p is selected (added to the selection when add is set, toggled
        /// when toggle is set); a pick on nothing deselects everything unless adding.
        /// </summary>
        private bool PickSelect(Point2D p, bool add, bool toggle)
        {
            SyncPipeline();
            int h = FindEntityAt(p);
            Entity e = Ent(h);
            if (e == null || !Selectable(e))
            {
                if (!add && IsAnythingSelected())
                {
                    DeSelectAll();
                    RaiseDeSelectAll();
                }
                return false;
            }
            if (!add) DeSelectAll();
            e.SetSelected(toggle ? !e.IsSelected() : true);
            m_CurHandle = h;
            Invalidate();
            RaiseSelectObject();
            return true;
        }

        /// <summary>Selects h and every line or arc chained to it end to end.</summary>
        private bool SelectAdjoining(int h)
        {
            Entity first = Ent(h);
            if (first == null || !Selectable(first)) return false;
            const double eps = 0.01;
            List<Entity> chain = new List<Entity> { first };
            first.SetSelected(true);
            for (int k = 0; k < chain.Count; k++)
            {
                Entity c = chain[k];
                foreach (Entity e in m_DB.m_EntList)
                {
                    if (e.IsSelected() || !Selectable(e) || e.GetPointCount() == 0) continue;
                    Point2D[] ends = { e.GetFirstPoint(), e.GetLastPoint() };
                    Point2D[] cends = { c.GetFirstPoint(), c.GetLastPoint() };
                    bool touches = false;
                    foreach (Point2D a in ends)
                        foreach (Point2D b in cends)
                            if (a.Distance(b) < eps) touches = true;
                    if (touches) { e.SetSelected(true); chain.Add(e); }
                }
            }
            Invalidate();
            return true;
        }

        /// <summary>
        /// The handles of the selected lines and arcs in path order (chained end to end from the
        /// first selected one); count gets their number. Unchained selections keep their order.
        /// </summary>
        public ArrayList SortSelected(ref int count)
        {
            List<int> handles = new List<int>();
            EntList sel = new EntList();
            for (int i = 0; i < m_DB.m_EntList.Count; i++)
            {
                Entity e = m_DB.m_EntList[i];
                if (!e.IsErased() && e.IsSelected()) { handles.Add(i); sel.Add(e); }
            }
            ArrayList result = new ArrayList();
            if (sel.Count > 0)
            {
                HashSet<int> layers = new HashSet<int>();
                foreach (Entity e in sel) layers.Add(e.GetLayer());
                EntList noSort, sorted;
                double dist;
                Point2D minPt;
                bool ok = m_DB.SortEntList(ref sel, sel[0].GetFirstPoint(), false, ref layers, false,
                    out noSort, out sorted, out dist, out minPt);
                if (ok && sorted != null && sorted.Count > 0)
                {
                    foreach (Entity e in sorted) result.Add(handles[e.GetHandle()]);
                }
                else
                {
                    foreach (int h in handles) result.Add(h);
                }
            }
            count = result.Count;
            return result;
        }

        #endregion

        #region Edits on the selection

        private bool TransformSelection(Matrix M, bool copy)
        {
            EntList sel = new EntList();
            m_DB.GetSelectedEntities(ref sel);
            if (sel.Count == 0) return false;
            bool ok = m_DB.TransformSelectedMakeUndoable(ref sel, ref M, copy, false);
            if (ok) OnDrawingModified();
            return ok;
        }

        public bool MoveSelected(double x0, double y0, double x1, double y1)
        {
            return TransformSelection(new Matrix().Translate(x1 - x0, y1 - y0), false);
        }

        /// <summary>Turns the selection by angle radians (counter-clockwise) about (x,y).</summary>
        public bool RotateSelected(double x, double y, double angle)
        {
            return TransformSelection(new Matrix().Rotate(angle, new Point2D(x, y)), false);
        }

        /// <summary>Scales the selection by sx, sy about (rx,ry).</summary>
        public bool ScaleSelected(double rx, double ry, double sx, double sy)
        {
            return TransformSelection(new Matrix().Scale(sx, sy, new Point2D(rx, ry)), false);
        }

        /// <summary>Mirrors the selection across the line (x0,y0)-(x1,y1); makeCopy keeps the originals.</summary>
        public bool MirrorSelected(double x0, double y0, double x1, double y1, bool makeCopy)
        {
            return TransformSelection(new Matrix().Mirror(new Point2D(x0, y0), new Point2D(x1, y1)), makeCopy);
        }

        /// <summary>
        /// Moves and turns the selection so that the line (x0,y0)-(x1,y1) lies along
        /// (x2,y2)-(x3,y3), with (x0,y0) on (x2,y2).
        /// </summary>
        public bool AlignSelected(double x0, double y0, double x1, double y1, double x2, double y2, double x3, double y3)
        {
            double turn = Math.Atan2(y3 - y2, x3 - x2) - Math.Atan2(y1 - y0, x1 - x0);
            Matrix M = new Matrix().Translate(x2 - x0, y2 - y0).Rotate(turn, new Point2D(x2, y2));
            return TransformSelection(M, false);
        }

        /// <summary>n copies of the selection, each moved once more by (x1-x0, y1-y0).</summary>
        public bool CopySelected(double x0, double y0, double x1, double y1, int n)
        {
            EntList sel = new EntList();
            m_DB.GetSelectedEntities(ref sel);
            if (sel.Count == 0) return false;
            for (int i = 1; i <= Math.Max(1, n); i++)
            {
                Matrix M = new Matrix().Translate((x1 - x0) * i, (y1 - y0) * i);
                EntList orig = new EntList();
                orig.AddRange(sel);
                m_DB.TransformSelectedMakeUndoable(ref orig, ref M, true, true);
            }
            OnDrawingModified();
            return true;
        }

        private void RadialCopySelected(Point2D c, double step, int n)
        {
            EntList sel = new EntList();
            m_DB.GetSelectedEntities(ref sel);
            if (sel.Count == 0) return;
            for (int i = 1; i <= n; i++)
            {
                Matrix M = new Matrix().Rotate(step * i, c);
                EntList orig = new EntList();
                orig.AddRange(sel);
                m_DB.TransformSelectedMakeUndoable(ref orig, ref M, true, true);
            }
            OnDrawingModified();
        }

        public bool EraseSelected()
        {
            EntList sel = new EntList();
            m_DB.GetSelectedEntities(ref sel);
            if (sel.Count == 0) return false;
            m_DB.InitUndo(DBase.OP_ERASE);
            m_DB.MarkOriginalUndo(ref sel);
            OnDrawingModified();
            return true;
        }

        /// <summary>
        /// Replaces each selected symbol by its entities (not those whose definition is marked not
        /// to explode, unless SetForceExplode is on).
        /// </summary>
        internal bool ExplodeSelected()
        {
            DBase db = m_DB;
            bool any = false;
            foreach (Entity e in SelectedEntities())
            {
                Insert2D ins = e as Insert2D;
                if (ins == null) continue;
                EntList parts;
                if (!ins.Explode(ref db, out parts, new Matrix())) continue;
                m_DB.InitUndo(DBase.OP_MODIFY);
                Entity orig = ins;
                m_DB.MarkOriginalUndo(ref orig);
                foreach (Entity p in parts)
                {
                    Entity c = p;
                    c.SetSelected(false);
                    m_DB.AddNewUndo(ref c);
                }
                any = true;
            }
            if (any) OnDrawingModified();
            return any;
        }

        public void SetForceExplode(bool force)
        {
            m_DB.m_Sys.m_ForceExplode = force;
        }

        /// <summary>
        /// Cuts line or arc h between the points nearest (x0,y0) and (x1,y1) (the same point
        /// splits it in two). True when it was cut.
        /// </summary>
        public bool BreakEntity(int h, double x0, double y0, double x1, double y1)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            EntList pieces = new EntList();
            int n = GeomUtils.BreakEntity(e, new Point2D(x0, y0), new Point2D(x1, y1), ref pieces);
            if (n == 0 || (n == 1 && x0 == x1 && y0 == y1)) return false;
            m_DB.InitUndo(DBase.OP_MODIFY);
            m_DB.MarkOriginalUndo(ref e);
            foreach (Entity p in pieces)
            {
                Entity c = p;
                c.SetSelected(false);
                m_DB.AddNewUndo(ref c);
                m_LastHandle = m_DB.EndOfDrawing();
            }
            OnDrawingModified();
            return true;
        }

        #endregion
    }
}
