using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// Text (kind 7) at point 0, the left end of the first line's baseline. Height is the
    /// capital height in world units and the angle is in radians. The text may hold several lines
    /// (CR, LF or CRLF), each 1.05 heights below the one before, as the DXF writers lay them out.
    /// </summary>
    [Serializable]
    public class Text2D : Entity
    {
        protected string m_Text = "";
        protected double m_Height = 1.0;
        protected double m_Angle = 0.0;
        protected string m_Font = "Arial";

        public Text2D(Point2D p, string text, double height, double angle)
        {
            m_Points.Add(new Point2D(p));
            m_Text = text;
            m_Height = height;
            m_Angle = angle;
        }

        public override int GetKind()
        {
            return 7;
        }

        public string GetText()
        {
            return m_Text;
        }

        public void SetText(string text)
        {
            m_Text = text;
        }

        public double GetHeight()
        {
            return m_Height;
        }

        public void SetHeight(double height)
        {
            m_Height = height;
        }

        public double GetAngle()
        {
            return m_Angle;
        }

        public void SetAngle(double angle)
        {
            m_Angle = angle;
        }

        public string GetFont()
        {
            return m_Font;
        }

        public void SetFont(string font)
        {
            m_Font = font;
        }

        internal string[] Lines()
        {
            return m_Text.Split(new[] { "\r\n", "\r", "\n" }, StringSplitOptions.None);
        }

        /// <summary>
        /// The text box in its own frame (origin at point 0, x along the angle): characters are
        /// taken as 0.8 heights wide.
        /// </summary>
        private void LocalBox(out double w, out double ymin, out double ymax)
        {
            string[] lines = Lines();
            int longest = 0;
            foreach (string l in lines)
            {
                longest = Math.Max(longest, l.Length);
            }
            w = longest * m_Height * 0.8;
            ymax = m_Height;
            ymin = -(lines.Length - 1) * m_Height * 1.05;
        }

        public override Entity Clone(Matrix M)
        {
            Text2D T = new Text2D(GetPoint(0) * M, m_Text, m_Height * M.GetScale(), M.TransformAngle(m_Angle));
            T.m_Font = m_Font;
            T.AssignBaseProperties(this);
            return T;
        }

        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            double w, ymin, ymax;
            LocalBox(out w, out ymin, out ymax);
            Matrix L = new Matrix().Rotate(m_Angle, new Point2D()).Translate(m_Points[0].x, m_Points[0].y) * M;
            BRect2D rect = new BRect2D();
            rect += new Point2D(0, ymin) * L;
            rect += new Point2D(w, ymin) * L;
            rect += new Point2D(0, ymax) * L;
            rect += new Point2D(w, ymax) * L;
            return rect;
        }

        /// <summary>
        /// 0 inside the text box, otherwise the distance to it.
        /// </summary>
        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            Text2D T = (Text2D)Clone(M);
            double w, ymin, ymax;
            T.LocalBox(out w, out ymin, out ymax);
            Point2D q = p * new Matrix().Translate(-T.m_Points[0].x, -T.m_Points[0].y).Rotate(-T.m_Angle, new Point2D());
            double dx = Math.Max(0, Math.Max(-q.x, q.x - w));
            double dy = Math.Max(0, Math.Max(ymin - q.y, q.y - ymax));
            return Math.Sqrt(dx * dx + dy * dy);
        }
    }
}
