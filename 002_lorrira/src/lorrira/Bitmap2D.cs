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
        [NonSerialized]
        private Image m_Image;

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
            B.m_Image = m_Image;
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

        public override void Draw(ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            if (m_Image == null)
            {
                m_Image = Image.FromFile(m_Path);
            }
            BRect2D r = new BRect2D(GetPoint(0) * M, GetPoint(1) * M);
            Point ul = PL.WorldToScreen(new Point2D(r.Min().x, r.Max().y));
            Point lr = PL.WorldToScreen(new Point2D(r.Max().x, r.Min().y));
            graphics.DrawImage(m_Image, new Rectangle(ul.X, ul.Y, lr.X - ul.X, lr.Y - ul.Y));
            if (m_Selected)
            {
                Entity pThis = this;
                graphics.DrawRectangle(DB.m_PenMgr.GetPen(ref pThis), ul.X, ul.Y, lr.X - ul.X, lr.Y - ul.Y);
            }
        }
    }
}
