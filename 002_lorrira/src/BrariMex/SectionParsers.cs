/*
 * Turns each DXF section's group code/value pairs into changes to the drawing. Parse hands every
 * pair of a section to one parser, including the closing ENDSEC group 0. TABLES only switches
 * layers off. BLOCKS and ENTITIES both pass their pairs to an EntityReader, which keeps an
 * entity's pairs until the next group 0 and only then builds it, so the last entity of a block is
 * built on ENDBLK and the last entity of a section on ENDSEC. While a block is being read, BLOCKS
 * points the DBase's m_EntitySection and m_DefSectionName at the definition and sets them back at
 * ENDBLK or ENDSEC.
 */
using System;
using System.Collections.Generic;
using lorrira;

namespace BrariMex
{
    /// <summary>
    /// TABLES: a LAYER record whose colour (62) is negative turns that layer off.
    /// </summary>
    internal class TablesSectionParser : ISectionParser
    {
        /// <summary>
        /// State of the record being read; each group 0 resets it after the previous record has
        /// been judged.
        /// </summary>
        private string m_Record;
        private string m_Name;
        private int m_Color;

        public void ParseGroupCode(DXFParse parse, int groupcode, string value)
        {
            if (groupcode == 0)
            {
                // A record is judged only when the next group 0 arrives, so the last LAYER is
                // handled on ENDSEC. The name is read as a number and a non-numeric name gives 0.
                // For example, name "3" with colour -7 switches layer 3 off.
                if (m_Record == "LAYER" && m_Name != null && m_Color < 0)
                {
                    parse.m_DB.m_LayerMgr.SetLayerState(DXFParse.ToInt(m_Name), false);
                }
                m_Record = value;
                m_Name = null;
                m_Color = 0;
            }
            else if (groupcode == 2)
            {
                m_Name = value;
            }
            else if (groupcode == 62)
            {
                m_Color = DXFParse.ToInt(value);
            }
        }
    }

    /// <summary>
    /// BLOCKS: each BLOCK (name 2, base 10/20) becomes a symbol definition holding the entities
    /// up to its ENDBLK; a definition of the same name is replaced. The model and paper space
    /// blocks (names starting with '*') are skipped.
    /// </summary>
    internal class BlocksSectionParser : ISectionParser
    {
        private EntityReader m_Reader = new EntityReader();
        /// <summary>
        /// True from the BLOCK pair until the next group 0: the pairs in that span are the block
        /// header, not entity data.
        /// </summary>
        private bool m_InHeader = false;
        private bool m_Skip = false;
        private string m_Name;
        private double m_X, m_Y;

        public void ParseGroupCode(DXFParse parse, int groupcode, string value)
        {
            DBase db = parse.m_DB;
            if (m_InHeader)
            {
                // Header pairs return before reaching the reader, so its "BLOCK" type has no pairs
                // and builds nothing on the next group 0.
                if (groupcode != 0)
                {
                    switch (groupcode)
                    {
                        case 2: m_Name = value; break;
                        case 10: m_X = DXFParse.ToDouble(value); break;
                        case 20: m_Y = DXFParse.ToDouble(value); break;
                    }
                    return;
                }
                m_InHeader = false;
                // A nameless block or a '*' block is still fed to the reader, which keeps its
                // state in step, but none of its entities are added.
                m_Skip = string.IsNullOrEmpty(m_Name) || m_Name.StartsWith("*");
                if (!m_Skip)
                {
                    // Removing first lets the new definition replace one of the same name. The two
                    // DBase fields then move the following db.Add calls away from the entity
                    // section to this definition.
                    db.m_SymDefs.RemoveDef(m_Name);
                    db.m_SymDefs.NewDef(m_Name, new Point2D(m_X, m_Y));
                    db.m_EntitySection = false;
                    db.m_DefSectionName = m_Name;
                }
            }
            // Feeding comes before the ENDBLK reset below, so the entity built on ENDBLK still
            // goes into the block.
            Entity e = m_Reader.Feed(db, groupcode, value);
            if (e != null && !m_Skip)
            {
                db.Add(ref e);
            }
            if (groupcode == 0 && value == "BLOCK")
            {
                m_InHeader = true;
                m_Name = null;
                m_X = m_Y = 0;
            }
            else if (groupcode == 0 && (value == "ENDBLK" || value == "ENDSEC"))
            {
                db.m_EntitySection = true;
                db.m_DefSectionName = "";
                // Setting m_Skip keeps anything between ENDBLK and the next BLOCK out of both the
                // definition and the drawing.
                m_Skip = true;
            }
        }
    }

    /// <summary>
    /// ENTITIES: each entity is added to the drawing, moved by the parse's transform if set.
    /// </summary>
    internal class EntitiesSectionParser : ISectionParser
    {
        private EntityReader m_Reader = new EntityReader();

        public void ParseGroupCode(DXFParse parse, int groupcode, string value)
        {
            DBase db = parse.m_DB;
            Entity e = m_Reader.Feed(db, groupcode, value);
            if (e != null)
            {
                if (parse.m_Transform != null)
                {
                    // Clone with the matrix gives a moved copy, and the copy is what gets added.
                    e = e.Clone(parse.m_Transform);
                }
                // Set on each add so entities go to the drawing even if a BLOCKS section left the
                // flag otherwise.
                db.m_EntitySection = true;
                db.Add(ref e);
            }
        }
    }

    /// <summary>
    /// Gathers one entity's pairs and builds it when the next group 0 arrives: LINE, POINT,
    /// CIRCLE, ARC, TEXT, INSERT, LWPOLYLINE, and POLYLINE with its VERTEX list up to SEQEND.
    /// Layer (8) is the layer number, colour 62, linetype 6 by name. Other types give nothing.
    /// </summary>
    internal class EntityReader
    {
        /// <summary>
        /// Null until the first group 0, so pairs that arrive before any entity type are dropped.
        /// </summary>
        private string m_Type;
        private List<KeyValuePair<int, string>> m_Pairs = new List<KeyValuePair<int, string>>();
        /// <summary>
        /// A POLYLINE being built across its VERTEX entities; it is handed out only at SEQEND.
        /// </summary>
        private Polyline2D m_Poly;

        public Entity Feed(DBase db, int groupcode, string value)
        {
            if (groupcode != 0)
            {
                if (m_Type != null)
                {
                    m_Pairs.Add(new KeyValuePair<int, string>(groupcode, value));
                }
                return null;
            }
            Entity e = Build(db);
            m_Type = value;
            m_Pairs.Clear();
            return e;
        }

        /// <summary>
        /// Searches from the end, so the last occurrence of a code wins. A missing code gives dflt,
        /// and a present but unparsable value gives 0.
        /// </summary>
        private double D(int code, double dflt)
        {
            for (int i = m_Pairs.Count - 1; i >= 0; i--)
            {
                if (m_Pairs[i].Key == code)
                {
                    return DXFParse.ToDouble(m_Pairs[i].Value);
                }
            }
            return dflt;
        }

        private string S(int code)
        {
            for (int i = m_Pairs.Count - 1; i >= 0; i--)
            {
                if (m_Pairs[i].Key == code)
                {
                    return m_Pairs[i].Value;
                }
            }
            return null;
        }

        private Point2D P(int code)
        {
            // The Y code is the X code plus 10, so P(10) reads 10/20 and P(11) reads 11/21.
            return new Point2D(D(code, 0), D(code + 10, 0));
        }

        private static double Rad(double degrees)
        {
            return degrees * Math.PI / 180.0;
        }

        private void Properties(DBase db, Entity e)
        {
            string layer = S(8), color = S(62), lt = S(6);
            if (layer != null) e.SetLayer(DXFParse.ToInt(layer));
            if (color != null) e.SetColor(DXFParse.ToInt(color));
            if (lt != null)
            {
                // FindIndex gives 0-based or -1, so the stored line type is 1-based and an unknown
                // name gives 0. For example, the second entry gives 2.
                int i = db.m_Linetypes.FindIndex(d => string.Equals(d.m_Name, lt, StringComparison.OrdinalIgnoreCase));
                e.SetLineType(i + 1);
            }
        }

        private Entity Build(DBase db)
        {
            Entity e = null;
            switch (m_Type)
            {
                case "LINE":
                    e = new Line2D(P(10), P(11));
                    break;
                case "POINT":
                    e = new PointEnt2D(P(10));
                    break;
                case "CIRCLE":
                    {
                        Point2D c = P(10);
                        // A circle is stored as its centre and a rim point, taken at radius 40 to
                        // the right of the centre.
                        e = new Circle2D(c, new Point2D(c.x + D(40, 0), c.y));
                    }
                    break;
                case "ARC":
                    e = new Arc2D(P(10), D(40, 0), Rad(D(50, 0)), Rad(D(51, 0)));
                    break;
                case "TEXT":
                    e = new Text2D(P(10), S(1) ?? "", D(40, 1), Rad(D(50, 0)));
                    break;
                case "INSERT":
                    {
                        Insert2D ins = new Insert2D();
                        ins.SetName(S(2) ?? "");
                        ins.SetPoint(0, P(10));
                        ins.SetScale(D(41, 1), D(42, 1));
                        ins.SetAngle(Rad(D(50, 0)));
                        e = ins;
                    }
                    break;
                case "LWPOLYLINE":
                    {
                        Polyline2D pl = new Polyline2D();
                        // Bit 1 of group 70 means closed: 70 = 1 or 3 gives a closed polyline, 0
                        // or 2 an open one.
                        pl.SetClosed(((int)D(70, 0) & 1) != 0);
                        double x = 0;
                        // Walks the pairs in file order, and each 20 makes a point with the most
                        // recent 10.
                        foreach (KeyValuePair<int, string> kv in m_Pairs)
                        {
                            if (kv.Key == 10) x = DXFParse.ToDouble(kv.Value);
                            if (kv.Key == 20) pl.AddPoint(new Point2D(x, DXFParse.ToDouble(kv.Value)));
                        }
                        e = pl;
                    }
                    break;
                case "POLYLINE":
                    m_Poly = new Polyline2D();
                    m_Poly.SetClosed(((int)D(70, 0) & 1) != 0);
                    // Layer, colour and line type come from the POLYLINE header. SEQEND returns
                    // before Properties, so its own pairs do not override them and the vertices'
                    // pairs are ignored.
                    Properties(db, m_Poly);
                    return null;
                case "VERTEX":
                    if (m_Poly != null)
                    {
                        m_Poly.AddPoint(P(10));
                    }
                    return null;
                case "SEQEND":
                    // A SEQEND with no POLYLINE before it gives null.
                    e = m_Poly;
                    m_Poly = null;
                    return e;
            }
            if (e != null)
            {
                Properties(db, e);
            }
            return e;
        }
    }
}
