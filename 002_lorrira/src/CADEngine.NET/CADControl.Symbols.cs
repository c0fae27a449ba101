using System;
using System.Collections.Generic;
using System.Drawing;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Symbols: named definitions (the kernel's SymDefs) placed by Insert2D entities with a
    /// scale and an angle (radians). Definitions come from LoadDXFDefs (DXF blocks, or the
    /// definitions of a .las drawing) or from the selection (SymbolCreateAutoRefPoint).
    /// </summary>
    public partial class CADControl
    {
        /// <summary>Places symbol name with its base point at (x,y), scale 1, angle 0.</summary>
        public bool AddSymbol(string name, double x, double y)
        {
            EntList def;
            if (!m_DB.m_SymDefs.Find(out def, name)) return false;
            Insert2D ins = new Insert2D();
            ins.SetName(def.m_Name);
            ins.SetPoint(0, new Point2D(x, y));
            AddEntity(ins);
            return true;
        }

        /// <summary>As AddSymbol; the placed symbol is left selected.</summary>
        public bool SymbolPlace(string name, double x, double y)
        {
            if (!AddSymbol(name, x, y)) return false;
            Ent(m_LastHandle).SetSelected(true);
            OnDrawingModified();
            return true;
        }

        public string GetSymbolName(int h)
        {
            Insert2D ins = Ent(h) as Insert2D;
            return ins == null ? "" : ins.GetName();
        }

        public double GetSymAngle(int h)
        {
            Insert2D ins = Ent(h) as Insert2D;
            return ins == null ? 0 : ins.GetAngle();
        }

        public bool SetSymAngle(int h, double angle)
        {
            Insert2D ins = Ent(h) as Insert2D;
            if (ins == null) return false;
            ins.SetAngle(angle);
            OnDrawingModified();
            return true;
        }

        public bool GetSymScale(int h, ref double sx, ref double sy)
        {
            Insert2D ins = Ent(h) as Insert2D;
            if (ins == null) return false;
            sx = ins.GetScaleX();
            sy = ins.GetScaleY();
            return true;
        }

        public bool SetSymScale(int h, double sx, double sy)
        {
            Insert2D ins = Ent(h) as Insert2D;
            if (ins == null) return false;
            ins.SetScale(sx, sy);
            OnDrawingModified();
            return true;
        }

        public int GetSymbolDefinitionCount()
        {
            return m_DB.m_SymDefs.GetDefCount();
        }

        /// <summary>The first definition's name, or "" when there is none.</summary>
        public string GetFirstSymbolDefName()
        {
            string name;
            return m_DB.FirstDefName(out name) ? name : "";
        }

        /// <summary>The next definition's name, or "" past the last.</summary>
        public string GetNextSymbolDefName()
        {
            string name;
            return m_DB.NextDefName(out name) ? name : "";
        }

        /// <summary>A name no definition has yet: SYM1, SYM2, …</summary>
        public string GetNewUniqueSymbolName()
        {
            int i = 1;
            while (m_DB.m_SymDefs.HasDef("SYM" + i)) i++;
            return "SYM" + i;
        }

        /// <summary>
        /// Makes symbol definition name the active list: the walk (First/Next …) and the entity
        /// calls then work on its entities, and new entities go into it. False when it is missing.
        /// </summary>
        public bool SetDefSection(string name)
        {
            if (!m_DB.m_SymDefs.HasDef(name)) return false;
            m_DB.m_EntitySection = false;
            m_DB.m_DefSectionName = name;
            m_CurHandle = -1;
            return true;
        }

        /// <summary>Back to the drawing's own entities.</summary>
        public bool SetEntitySection()
        {
            m_DB.m_EntitySection = true;
            m_DB.m_DefSectionName = "";
            m_CurHandle = -1;
            return true;
        }

        public void SetDoNotExplodeDef(string name, bool doNotExplode)
        {
            EntList def;
            if (m_DB.m_SymDefs.Find(out def, name)) def.m_DoNotExplode = doNotExplode;
        }

        /// <summary>
        /// Turns the selection into symbol definition name, with the centre of the selection's
        /// extents as its base point, and puts one insert of it where the selection was (on the
        /// current layer and colour). False when nothing is selected or the name is taken.
        /// </summary>
        public bool SymbolCreateAutoRefPoint(string name)
        {
            EntList sel = new EntList();
            m_DB.GetSelectedEntities(ref sel);
            if (sel.Count == 0 || string.IsNullOrEmpty(name) || m_DB.m_SymDefs.HasDef(name)) return false;
            double x0, y0, x1, y1;
            if (!GetSelectionExtents(out x0, out y0, out x1, out y1)) return false;
            Point2D basePt = new Point2D((x0 + x1) / 2, (y0 + y1) / 2);
            foreach (Entity e in sel) e.SetSelected(false);
            if (!m_DB.AddSymDef(name, basePt, ref sel, false)) return false;
            m_DB.InitUndo(DBase.OP_ERASE);
            m_DB.MarkOriginalUndo(ref sel);
            AddSymbol(name, basePt.x, basePt.y);
            OnDrawingModified();
            return true;
        }

        /// <summary>Drops the definitions no symbol in the drawing uses.</summary>
        public void UnloadUnusedSymbolDefinitions()
        {
            m_DB.RemovedUnusedDefs();
        }

        /// <summary>
        /// Spreads the symbols out so that no two overlap: going left to right, a symbol whose
        /// extents overlap one already placed is moved right until there is a gap between them.
        /// </summary>
        public void NonOverlapSymbols(double gap)
        {
            DBase db = m_DB;
            List<Insert2D> inserts = new List<Insert2D>();
            foreach (Entity e in m_DB.m_EntList)
                if (!e.IsErased() && e is Insert2D) inserts.Add((Insert2D)e);
            inserts.Sort((a, b) => a.GetBounds(ref db).Min().x.CompareTo(b.GetBounds(ref db).Min().x));
            List<BRect2D> placed = new List<BRect2D>();
            foreach (Insert2D ins in inserts)
            {
                BRect2D r = ins.GetBounds(ref db);
                if (r.IsEmpty()) continue;
                double shift = 0;
                bool moved = true;
                while (moved)
                {
                    moved = false;
                    foreach (BRect2D p in placed)
                    {
                        bool overlapY = r.Min().y < p.Max().y + gap && r.Max().y > p.Min().y - gap;
                        bool overlapX = r.Min().x + shift < p.Max().x + gap && r.Max().x + shift > p.Min().x - gap;
                        if (overlapX && overlapY && p.Max().x + gap - r.Min().x > shift) { shift = p.Max().x + gap - r.Min().x; moved = true; }
                    }
                }
                if (shift != 0)
                {
                    Point2D o = ins.GetPoint(0);
                    ins.SetPoint(0, new Point2D(o.x + shift, o.y));
                    r = ins.GetBounds(ref db);
                }
                placed.Add(r);
            }
            OnDrawingModified();
        }
    }
}
