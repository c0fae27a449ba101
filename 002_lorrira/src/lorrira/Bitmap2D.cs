using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// A raster image (kind 125) from a file, stretched over the box from point 0 (lower left) to
    /// point 1 (upper right).
    /// </summary>
    [Serializable]
    public class Bitmap2D : Entity
    {
        protected string m_Path = "";

        public Bitmap2D(string path, Point2D ll, Point2D ur)
        {
            m_Path = path;
            m_Points.Add(new Point2D(ll));
            m_Points.Add(new Point2D(ur));
        }

        public override int GetKind()
        {
            return 125;
        }

        public string GetPath()
        {
            return m_Path;
        }

        public override Entity Clone(Matrix M)
        {
            BRect2D r = new BRect2D(GetPoint(0) * M, GetPoint(1) * M);
            Bitmap2D B = new Bitmap2D(m_Path, r.Min(), r.Max());
            B.AssignBaseProperties(this);
            return B;
        }

        /// <summary>
        /// 0 over the picture, otherwise the distance to its box.
        /// </summary>
        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            BRect2D r = new BRect2D(GetPoint(0) * M, GetPoint(1) * M);
            double dx = Math.Max(0, Math.Max(r.Min().x - p.x, p.x - r.Max().x));
            double dy = Math.Max(0, Math.Max(r.Min().y - p.y, p.y - r.Max().y));
            return Math.Sqrt(dx * dx + dy * dy);
        }
    }
}
