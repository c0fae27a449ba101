using System;
using System.Collections.Generic;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// A reference to a symbol definition (kind 14): the definition's entities moved from its
    /// base point to point 0, scaled by m_ScaleX/m_ScaleY and turned by m_Angle (radians).
    /// </summary>
    [Serializable]
    public class Insert2D : Entity
    {
        protected string m_Name = "";
        protected double m_ScaleX = 1.0;
        protected double m_ScaleY = 1.0;
        protected double m_Angle = 0.0;

        public Insert2D()
        {
            m_Points.Add(new Point2D());
        }

        public override int GetKind()
        {
            return 14;
        }

        public string GetName()
        {
            return m_Name;
        }

        public void SetName(string name)
        {
            m_Name = name;
        }

        public double GetScaleX()
        {
            return m_ScaleX;
        }

        public double GetScaleY()
        {
            return m_ScaleY;
        }

        public void SetScale(double sx, double sy)
        {
            m_ScaleX = sx;
            m_ScaleY = sy;
        }

        public double GetAngle()
        {
            return m_Angle;
        }

        public void SetAngle(double angle)
        {
            m_Angle = angle;
        }

        /// <summary>
        /// Notch symbols are those whose name holds "NOTCH" in any case.
        /// </summary>
        public override bool IsNotch()
        {
            return m_Name.ToUpper().Contains("NOTCH");
        }

        private EntList FindDef(DBase DB)
        {
            EntList el = null;
            if (DB != null && DB.m_SymDefs.Find(out el, m_Name))
            {
                return el;
            }
            return null;
        }

        /// <summary>
        /// Definition space to drawing space: base point to the origin, scale, turn, then to point 0.
        /// </summary>
        public Matrix GetMatrix(EntList def)
        {
            Point2D b = def != null ? def.GetBase() : new Point2D();
            Point2D o = new Point2D();
            return new Matrix().Translate(-b.x, -b.y).Scale(m_ScaleX, m_ScaleY, o).Rotate(m_Angle, o).Translate(m_Points[0].x, m_Points[0].y);
        }

        /// <summary>
        /// The definition's entities as placed by this insert and then by M (nested inserts stay
        /// inserts). False with an empty list when the definition is missing, or is marked not to
        /// explode and the drawing does not force exploding.
        /// </summary>
        public bool Explode(ref DBase DB, out EntList el, Matrix M)
        {
            el = new EntList();
            EntList def = FindDef(DB);
            if (def == null || (def.m_DoNotExplode && !DB.m_Sys.m_ForceExplode))
            {
                return false;
            }
            Matrix T = GetMatrix(def) * M;
            foreach (Entity e in def)
            {
                Entity c = e.Clone(T);
                el.Add(ref c);
            }
            return true;
        }

        /// <summary>
        /// Adds the definition's name as the definition table stores it, then the names its own
        /// inserts use (each definition is visited once).
        /// </summary>
        public override void ComputeUsedDefs(ref DBase DB, ref HashSet<string> usedDefs)
        {
            EntList def = FindDef(DB);
            if (def == null)
            {
                usedDefs.Add(m_Name);
                return;
            }
            if (usedDefs.Add(def.m_Name))
            {
                foreach (Entity e in def)
                {
                    e.ComputeUsedDefs(ref DB, ref usedDefs);
                }
            }
        }

        public override Entity Clone(Matrix M)
        {
            Insert2D I = new Insert2D();
            I.SetPoint(0, GetPoint(0) * M);
            I.m_Name = m_Name;
            double s = M.GetScale();
            I.m_ScaleX = m_ScaleX * s;
            I.m_ScaleY = M.Determinant() < 0 ? -m_ScaleY * s : m_ScaleY * s;
            I.m_Angle = M.TransformAngle(m_Angle);
            I.AssignBaseProperties(this);
            return I;
        }

        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            EntList def = FindDef(DB);
            BRect2D rect = new BRect2D();
            if (def == null)
            {
                return rect + GetPoint(0) * M;
            }
            Matrix T = GetMatrix(def) * M;
            foreach (Entity e in def)
            {
                rect = rect + e.ComputeBounds(ref DB, T);
            }
            return rect;
        }

        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            EntList def = FindDef(DB);
            if (def == null || def.Count == 0)
            {
                return Math2D.Dist(GetPoint(0) * M, p);
            }
            Matrix T = GetMatrix(def) * M;
            double best = double.MaxValue;
            foreach (Entity e in def)
            {
                best = Math.Min(best, e.DistanceToPoint(ref DB, p, T));
            }
            return best;
        }
    }
}
