using System;

namespace lorrira
{
    /// <summary>
    /// A 2D affine transform applied as p' = p * M: x' = x*m11 + y*m21 + dx, y' = x*m12 + y*m22 + dy.
    /// A new matrix is the identity. The builders below append their step, so A * B applies A
    /// first and then B.
    /// </summary>
    [Serializable]
    public class Matrix
    {
        public double m11 = 1, m12 = 0, m21 = 0, m22 = 1, dx = 0, dy = 0;

        public Matrix()
        {
        }

        public static Matrix operator *(Matrix A, Matrix B)
        {
            Matrix R = new Matrix();
            R.m11 = A.m11 * B.m11 + A.m12 * B.m21;
            R.m12 = A.m11 * B.m12 + A.m12 * B.m22;
            R.m21 = A.m21 * B.m11 + A.m22 * B.m21;
            R.m22 = A.m21 * B.m12 + A.m22 * B.m22;
            R.dx = A.dx * B.m11 + A.dy * B.m21 + B.dx;
            R.dy = A.dx * B.m12 + A.dy * B.m22 + B.dy;
            return R;
        }

        public Matrix Translate(double tx, double ty)
        {
            Matrix T = new Matrix();
            T.dx = tx;
            T.dy = ty;
            return Append(T);
        }

        /// <summary>
        /// Rotates counter-clockwise by angle (radians) about the centre point.
        /// </summary>
        public Matrix Rotate(double angle, Point2D center)
        {
            Matrix R = new Matrix();
            double c = Math.Cos(angle), s = Math.Sin(angle);
            R.m11 = c; R.m12 = s; R.m21 = -s; R.m22 = c;
            Translate(-center.x, -center.y);
            Append(R);
            return Translate(center.x, center.y);
        }

        public Matrix Scale(double sx, double sy, Point2D center)
        {
            Matrix S = new Matrix();
            S.m11 = sx;
            S.m22 = sy;
            Translate(-center.x, -center.y);
            Append(S);
            return Translate(center.x, center.y);
        }

        /// <summary>
        /// Reflects across the line through a and b.
        /// </summary>
        public Matrix Mirror(Point2D a, Point2D b)
        {
            double ang = Math.Atan2(b.y - a.y, b.x - a.x);
            double c = Math.Cos(2 * ang), s = Math.Sin(2 * ang);
            Matrix F = new Matrix();
            F.m11 = c; F.m12 = s; F.m21 = s; F.m22 = -c;
            Translate(-a.x, -a.y);
            Append(F);
            return Translate(a.x, a.y);
        }

        /// <summary>
        /// The linear part's determinant: negative for a mirror, its root is the length scale.
        /// </summary>
        public double Determinant()
        {
            return m11 * m22 - m12 * m21;
        }

        public double GetScale()
        {
            return Math.Sqrt(Math.Abs(Determinant()));
        }

        /// <summary>
        /// The new angle (radians) of a direction that had the given angle before the transform.
        /// </summary>
        public double TransformAngle(double angle)
        {
            double vx = Math.Cos(angle), vy = Math.Sin(angle);
            return Math.Atan2(vx * m12 + vy * m22, vx * m11 + vy * m21);
        }

        private Matrix Append(Matrix B)
        {
            Matrix R = this * B;
            m11 = R.m11; m12 = R.m12; m21 = R.m21; m22 = R.m22; dx = R.dx; dy = R.dy;
            return this;
        }
    }
}
