using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Interactive tools. A tool collects clicks (in drawing units); after each click the host
    /// gets NewMessage (GetCurrentToolState = clicks taken so far), and when the tool has what it
    /// needs it does its job, ends and raises ToolComplete with its id. The ids are the command ids of the hosts and of CommandMgr.
    /// With no tool active a click picks an entity (selection).
    /// </summary>
    public partial class CADControl
    {
        internal const int IdUserTool = 2245;
        internal const int IdLinDim = 2218;
        internal const int IdZoomWindow = 2273;
        internal const int IdMove = 2139;

        /// <summary>One running tool: what it has collected and what it does with it.</summary>
        internal class ControlTool
        {
            public int Id;
            public int Clicks;                 // clicks that complete it; 0 = until Enter
            public bool EndsOnEnter;
            public bool Transparent;           // runs inside another tool (zoom window, snaps)
            public ControlTool Suspended;      // the tool a transparent tool interrupted
            public List<Point2D> Points = new List<Point2D>();
            public List<int> Picks = new List<int>();   // entity handle picked at each click (-1 none)
            public Action<ControlTool> OnClick;         // after every click
            public Action<ControlTool> OnDone;          // when Clicks are reached or Enter ends it
            public bool Rubber = true;                  // draw a line from the last point to the mouse
            public bool RubberBox;
        }

        private ControlTool m_Tool;
        private bool m_AddToSelection;
        private bool m_UseToolDialogs = true;
        private int m_ToolNumCopies = 1;
        private double m_RadCopySpanDeg = 360.0;
        private int m_RadCopyNumCopies = 2;
        private double m_ChamferDist1, m_ChamferDist2, m_FilletRadius;
        private double m_OffsetDist;
        private int m_SnapMode;   // 0 none, 2220 midpoint, 2221 nearest object point (next click only)
        private Dictionary<int, Action> m_BuiltInToolsMap;

        private Dictionary<int, Action> m_BuiltInTools
        {
            get
            {
                if (m_BuiltInToolsMap == null)
                {
                    m_BuiltInToolsMap = new Dictionary<int, Action>
                    {
                        { 2120, LineTool }, { 2040, ContinuousLineTool }, { 2031, CurveTool },
                        { 2039, ParabolaTool }, { 2004, ArcTool }, { 2033, CircleTool },
                        { 2192, RectangleTool }, { 2181, PointTool }, { IdLinDim, LinDimTool },
                        { 2020, BreakEntityTool }, { 2110, TrimTool }, { 2135, MovePointTool }, { IdMove, MoveTool },
                        { 2194, RotateTool }, { 2035, CopyTool }, { 2195, RadialCopyTool },
                        { 2032, ChamferTool }, { 2136, MeasureDistanceTool }, { 2130, MeasureAngleTool },
                        { 2070, EraseTool }, { 2071, ExplodeTool }, { 2212, SelectCrossingTool },
                        { 2227, SelectWindowTool }, { 2217, SelectAdjoiningTool }, { 2005, AutoPanTool },
                        { 2270, ZoomAllTool }, { 2271, ZoomInTool }, { 2272, ZoomOutTool },
                        { IdZoomWindow, ZoomWindowTool }, { 2274, ZoomPreviousTool }, { 2277, ZoomSelectedTool },
                        { 2220, SnapMidPointTool }, { 2221, SnapObjectTool }
                    };
                }
                return m_BuiltInToolsMap;
            }
        }

        #region Tool life cycle

        private void StartTool(ControlTool t)
        {
            if (t.Transparent && m_Tool != null && !m_Tool.Transparent) t.Suspended = m_Tool;
            m_Tool = t;
            NewMessage?.Invoke();
            Invalidate();
        }

        public int GetCurrentToolId()
        {
            return m_Tool == null ? 0 : m_Tool.Id;
        }

        /// <summary>Clicks the current tool has taken since it (re)started.</summary>
        public int GetCurrentToolState()
        {
            return m_Tool == null ? 0 : m_Tool.Points.Count;
        }

        /// <summary>Ends the current tool without completing it; clicks select again.</summary>
        public void AbortTool()
        {
            m_Tool = null;
            m_SnapMode = 0;
            Invalidate();
        }

        /// <summary>Takes back the last click of the current tool.</summary>
        public void AbortOperation()
        {
            if (m_Tool != null && m_Tool.Points.Count > 0)
            {
                m_Tool.Points.RemoveAt(m_Tool.Points.Count - 1);
                m_Tool.Picks.RemoveAt(m_Tool.Picks.Count - 1);
                NewMessage?.Invoke();
                Invalidate();
            }
        }

        /// <summary>A click at world point p (mouse, SetXYPoint or SetDirectDistancePoint).</summary>
        internal void ToolClick(Point2D p, Keys modifiers)
        {
            if (m_Tool == null)
            {
                bool add = m_AddToSelection || (modifiers & Keys.Shift) != 0;
                PickSelect(p, add, add);
                return;
            }
            ControlTool t = m_Tool;
            t.Points.Add(p);
            t.Picks.Add(FindEntityAt(p));
            t.OnClick?.Invoke(t);
            if (m_Tool != t) return;          // the click handler ended or replaced it
            if (t.Clicks > 0 && t.Points.Count >= t.Clicks)
            {
                FinishTool();
            }
            else
            {
                NewMessage?.Invoke();
                Invalidate();
            }
        }

        /// <summary>
        /// Completes the current tool: its job, then ToolComplete; an interrupted tool resumes. The move
        /// (2139) completes before its job, so a host's undo snapshot taken then holds the selection unmoved.
        /// </summary>
        internal void FinishTool()
        {
            ControlTool t = m_Tool;
            if (t == null) return;
            if (t.Id == IdMove) ToolComplete?.Invoke(t.Id);
            t.OnDone?.Invoke(t);
            if (m_Tool != t) return;
            m_Tool = t.Transparent ? t.Suspended : null;
            if (t.Id != IdMove) ToolComplete?.Invoke(t.Id);
            NewMessage?.Invoke();
            Invalidate();
        }

        /// <summary>Runs a tool that needs no clicks and completes at once.</summary>
        private void RunImmediate(int id, Action job)
        {
            job();
            ToolComplete?.Invoke(id);
        }

        public void SetXYPoint(double x, double y)
        {
            ToolClick(new Point2D(x, y), Keys.None);
        }

        /// <summary>
        /// The next point at distance d from the tool's last point, towards the mouse.
        /// </summary>
        public void SetDirectDistancePoint(double d)
        {
            if (m_Tool == null || m_Tool.Points.Count == 0) return;
            Point2D last = m_Tool.Points[m_Tool.Points.Count - 1];
            double ang = Math2D.Angle(last, m_LastMouseWorld);
            ToolClick(Math2D.PolarPoint(last, d, ang), Keys.None);
        }

        private Point2D SnapPoint(Point2D p)
        {
            if (m_SnapMode == 0) return p;
            int mode = m_SnapMode;
            m_SnapMode = 0;
            Entity e = EntityAt(p);
            if (e == null) return p;
            ToolComplete?.Invoke(mode);
            if (mode == 2220) return EntityMidPoint(e);
            Point2DArray pts;
            DBase db = m_DB;
            e.GetNearPointSnapPoints(ref db, out pts);
            Point2D best = p;
            double bd = double.MaxValue;
            foreach (Point2D q in pts)
            {
                double d = q.Distance(p);
                if (d < bd) { bd = d; best = q; }
            }
            return best;
        }

        #endregion

        #region Settings for tools

        public void SetAddToSelection(bool add)
        {
            m_AddToSelection = add;
        }

        public void SetUseToolDialogs(bool use)
        {
            m_UseToolDialogs = use;
        }

        public void SetToolNumCopies(int n)
        {
            m_ToolNumCopies = Math.Max(1, n);
        }

        public void SetRadCopySpanAngle(double degrees)
        {
            m_RadCopySpanDeg = degrees;
        }

        public void SetRadCopyNumCopies(int n)
        {
            m_RadCopyNumCopies = Math.Max(1, n);
        }

        public void SetChamferDist1(double d)
        {
            m_ChamferDist1 = d;
        }

        public void SetChamferDist2(double d)
        {
            m_ChamferDist2 = d;
        }

        public void SetFilletRadius(double r)
        {
            m_FilletRadius = r;
        }

        #endregion

        #region Drawing tools

        /// <summary>A tool that adds one shape from its clicks.</summary>
        private void ShapeTool(int id, int clicks, Action<List<Point2D>> add)
        {
            StartTool(new ControlTool { Id = id, Clicks = clicks, OnDone = t => { add(t.Points); OnDrawingModified(); } });
        }

        public void LineTool()
        {
            ShapeTool(2120, 2, p => AddLine(p[0].x, p[0].y, p[1].x, p[1].y));
        }

        /// <summary>Each click after the first adds a line from the previous click; Enter ends.</summary>
        public void ContinuousLineTool()
        {
            StartTool(new ControlTool
            {
                Id = 2040, EndsOnEnter = true,
                OnClick = t =>
                {
                    int n = t.Points.Count;
                    if (n >= 2) AddLineAndTell(t.Points[n - 2], t.Points[n - 1]);
                }
            });
        }

        /// <summary>Curve: start, end, then a point the curve passes through.</summary>
        public void CurveTool()
        {
            ShapeTool(2031, 3, p => AddParabola(p[0].x, p[0].y, p[2].x, p[2].y, p[1].x, p[1].y));
        }

        /// <summary>Parabola: start, vertex (a point it passes through), end.</summary>
        public void ParabolaTool()
        {
            ShapeTool(2039, 3, p => AddParabola(p[0].x, p[0].y, p[1].x, p[1].y, p[2].x, p[2].y));
        }

        /// <summary>Arc: start, a point on the arc, end.</summary>
        public void ArcTool()
        {
            ShapeTool(2004, 3, p => AddArc(p[0].x, p[0].y, p[1].x, p[1].y, p[2].x, p[2].y));
        }

        /// <summary>Circle: centre, then a point on the rim.</summary>
        public void CircleTool()
        {
            ShapeTool(2033, 2, p => AddCircle(p[0].x, p[0].y, p[1].x, p[1].y));
        }

        /// <summary>Rectangle: two opposite corners, drawn as four lines.</summary>
        public void RectangleTool()
        {
            StartTool(new ControlTool
            {
                Id = 2192, Clicks = 2, Rubber = false, RubberBox = true,
                OnDone = t =>
                {
                    Point2D a = t.Points[0], c = t.Points[1];
                    AddLine(a.x, a.y, c.x, a.y);
                    AddLine(c.x, a.y, c.x, c.y);
                    AddLine(c.x, c.y, a.x, c.y);
                    AddLine(a.x, c.y, a.x, a.y);
                    OnDrawingModified();
                }
            });
        }

        public void PointTool()
        {
            ShapeTool(2181, 1, p => AddPoint(p[0].x, p[0].y));
        }

        /// <summary>
        /// Linear dimension: two points, then where the dimension line goes. It is drawn as a
        /// dimension line, two extension lines and the distance as text (or the overwrite string).
        /// </summary>
        public void LinDimTool()
        {
            StartTool(new ControlTool
            {
                Id = IdLinDim, Clicks = 3,
                OnClick = t => { if (t.Points.Count == 2) DimDistInput?.Invoke(t.Points[0].Distance(t.Points[1])); },
                OnDone = t => { AddLinearDimension(t.Points[0], t.Points[1], t.Points[2]); OnDrawingModified(); }
            });
        }

        #endregion

        #region Editing tools

        /// <summary>Pick a line or arc, then the two points between which it is cut.</summary>
        public void BreakEntityTool()
        {
            StartTool(new ControlTool
            {
                Id = 2020, Clicks = 3,
                OnClick = t => { if (t.Points.Count == 1 && t.Picks[0] < 0) AbortOperation(); },
                OnDone = t =>
                {
                    if (BreakEntity(t.Picks[0], t.Points[1].x, t.Points[1].y, t.Points[2].x, t.Points[2].y))
                        OnDrawingModified();
                }
            });
        }

        /// <summary>Pick the cutting edge, then the part of a line to cut away at it.</summary>
        public void TrimTool()
        {
            StartTool(new ControlTool
            {
                Id = 2110, Clicks = 2, Rubber = false,
                OnClick = t => { if (t.Picks[t.Picks.Count - 1] < 0) AbortOperation(); },
                OnDone = t => { if (TrimLineAt(t.Picks[0], t.Picks[1], t.Points[1])) OnDrawingModified(); }
            });
        }

        /// <summary>Pick near a defining point of an entity, then where it goes.</summary>
        public void MovePointTool()
        {
            StartTool(new ControlTool
            {
                Id = 2135, Clicks = 2,
                OnClick = t => { if (t.Points.Count == 1 && t.Picks[0] < 0) AbortOperation(); },
                OnDone = t =>
                {
                    int idx = NearestHostPointIndex(t.Picks[0], t.Points[0]);
                    if (idx >= 0 && SetPoint(t.Picks[0], idx, t.Points[1].x, t.Points[1].y)) OnDrawingModified();
                }
            });
        }

        /// <summary>Moves the selection: base point, then where it goes.</summary>
        internal void MoveTool()
        {
            StartTool(new ControlTool
            {
                Id = IdMove, Clicks = 2,
                OnDone = t => MoveSelected(t.Points[0].x, t.Points[0].y, t.Points[1].x, t.Points[1].y)
            });
        }

        /// <summary>Rotates the selection: centre, then a point giving the new angle from +x.</summary>
        public void RotateTool()
        {
            StartTool(new ControlTool
            {
                Id = 2194, Clicks = 2,
                OnDone = t =>
                {
                    RotateSelected(t.Points[0].x, t.Points[0].y, Math2D.Angle(t.Points[0], t.Points[1]));
                }
            });
        }

        /// <summary>
        /// Copies the selection: base point, then destination. The number of copies is asked for
        /// when the points are given (unless SetUseToolDialogs(False); then SetToolNumCopies gives it).
        /// </summary>
        public void CopyTool()
        {
            StartTool(new ControlTool
            {
                Id = 2035, Clicks = 2,
                OnDone = t =>
                {
                    if (m_UseToolDialogs)
                    {
                        double[] v = AskValues("Copy", new[] { "Number of copies" }, new double[] { m_ToolNumCopies });
                        if (v == null) { AbortTool(); return; }
                        SetToolNumCopies((int)v[0]);
                    }
                    CopySelected(t.Points[0].x, t.Points[0].y, t.Points[1].x, t.Points[1].y, m_ToolNumCopies);
                }
            });
        }

        /// <summary>
        /// Copies the selection around a centre: centre, then a point giving the start direction.
        /// SetRadCopyNumCopies copies are spread over SetRadCopySpanAngle degrees (asked for
        /// unless SetUseToolDialogs(False)).
        /// </summary>
        public void RadialCopyTool()
        {
            StartTool(new ControlTool
            {
                Id = 2195, Clicks = 2,
                OnDone = t =>
                {
                    if (m_UseToolDialogs)
                    {
                        double[] v = AskValues("Radial copy", new[] { "Number of copies", "Span angle (degrees)" },
                                               new double[] { m_RadCopyNumCopies, m_RadCopySpanDeg });
                        if (v == null) { AbortTool(); return; }
                        SetRadCopyNumCopies((int)v[0]);
                        SetRadCopySpanAngle(v[1]);
                    }
                    double step = ToRadians(m_RadCopySpanDeg) / m_RadCopyNumCopies;
                    RadialCopySelected(t.Points[0], step, m_RadCopyNumCopies);
                }
            });
        }

        /// <summary>Pick two lines; both are cut back by the chamfer distances and joined.</summary>
        public void ChamferTool()
        {
            StartTool(new ControlTool
            {
                Id = 2032, Clicks = 2, Rubber = false,
                OnClick = t => { if (t.Picks[t.Picks.Count - 1] < 0) AbortOperation(); },
                OnDone = t => { if (CornerLines(t.Picks[0], t.Points[0], t.Picks[1], t.Points[1], false)) OnDrawingModified(); }
            });
        }

        /// <summary>Pick two lines; they are joined by an arc of the fillet radius.</summary>
        public void FilletTool()
        {
            StartTool(new ControlTool
            {
                Id = 2082, Clicks = 2, Rubber = false,
                OnClick = t => { if (t.Picks[t.Picks.Count - 1] < 0) AbortOperation(); },
                OnDone = t => { if (CornerLines(t.Picks[0], t.Points[0], t.Picks[1], t.Points[1], true)) OnDrawingModified(); }
            });
        }

        /// <summary>Pick an entity, then the side: a copy is made d away on that side.</summary>
        public void FixedDistOffsetTool(double d)
        {
            m_OffsetDist = d;
            StartTool(new ControlTool
            {
                Id = 2160, Clicks = 2, Rubber = false,
                OnClick = t => { if (t.Points.Count == 1 && t.Picks[0] < 0) AbortOperation(); },
                OnDone = t => { if (OffsetEntity(t.Picks[0], m_OffsetDist, t.Points[1])) OnDrawingModified(); }
            });
        }

        /// <summary>Erases the selection, or the entity clicked when nothing is selected.</summary>
        public void EraseTool()
        {
            if (IsAnythingSelected())
            {
                RunImmediate(2070, () => EraseSelected());
                return;
            }
            StartTool(new ControlTool
            {
                Id = 2070, Clicks = 1, Rubber = false,
                OnDone = t => { if (t.Picks[0] >= 0) { SetErased(t.Picks[0], true); OnDrawingModified(); } }
            });
        }

        /// <summary>Explodes the selected symbols into their entities.</summary>
        public void ExplodeTool()
        {
            RunImmediate(2071, () => ExplodeSelected());
        }

        #endregion

        #region Measuring tools

        /// <summary>
        /// Each click after the first reports the segment length (MeasureDistanceSegmentLength)
        /// and its x and y extents (ToolMeasureXYComplete); Enter ends.
        /// </summary>
        public void MeasureDistanceTool()
        {
            StartTool(new ControlTool
            {
                Id = 2136, EndsOnEnter = true,
                OnClick = t =>
                {
                    int n = t.Points.Count;
                    if (n < 2) return;
                    Point2D a = t.Points[n - 2], b = t.Points[n - 1];
                    MeasureDistanceSegmentLength?.Invoke(a.Distance(b));
                    ToolMeasureXYComplete?.Invoke(Math.Abs(b.x - a.x), Math.Abs(b.y - a.y));
                }
            });
        }

        /// <summary>Vertex, then one point on each arm: reports the angle between (radians).</summary>
        public void MeasureAngleTool()
        {
            StartTool(new ControlTool
            {
                Id = 2130, Clicks = 3,
                OnDone = t =>
                {
                    double a = Math.Abs(Math2D.Angle(t.Points[0], t.Points[2]) - Math2D.Angle(t.Points[0], t.Points[1]));
                    if (a > Math.PI) a = 2 * Math.PI - a;
                    MeasureAngleToolComplete?.Invoke(a);
                }
            });
        }

        #endregion

        #region Selection and view tools

        /// <summary>Back to plain picking.</summary>
        public void SelectionTool()
        {
            AbortTool();
        }

        public void SelectCrossingTool()
        {
            StartTool(new ControlTool
            {
                Id = 2212, Clicks = 2, Rubber = false, RubberBox = true,
                OnDone = t => { if (SelectCrossing(t.Points[0].x, t.Points[0].y, t.Points[1].x, t.Points[1].y)) RaiseSelectObject(); }
            });
        }

        public void SelectWindowTool()
        {
            StartTool(new ControlTool
            {
                Id = 2227, Clicks = 2, Rubber = false, RubberBox = true,
                OnDone = t => { if (SelectWindow(t.Points[0].x, t.Points[0].y, t.Points[1].x, t.Points[1].y)) RaiseSelectObject(); }
            });
        }

        /// <summary>Pick an entity: it and every entity joined to it end to end are selected.</summary>
        public void SelectAdjoiningTool()
        {
            StartTool(new ControlTool
            {
                Id = 2217, Clicks = 1, Rubber = false,
                OnDone = t => { if (t.Picks[0] >= 0 && SelectAdjoining(t.Picks[0])) RaiseSelectObject(); }
            });
        }

        /// <summary>Pan: a point, then where it should go.</summary>
        public void AutoPanTool()
        {
            StartTool(new ControlTool
            {
                Id = 2005, Clicks = 2, Transparent = true,
                OnDone = t =>
                {
                    PushZoom();
                    m_ViewCx -= t.Points[1].x - t.Points[0].x;
                    m_ViewCy -= t.Points[1].y - t.Points[0].y;
                }
            });
        }

        /// <summary>Two corners of the window to show; the interrupted tool then carries on.</summary>
        public void ZoomWindowTool()
        {
            StartTool(new ControlTool
            {
                Id = IdZoomWindow, Clicks = 2, Transparent = true, Rubber = false, RubberBox = true,
                OnDone = t => ZoomToBox(t.Points[0].x, t.Points[0].y, t.Points[1].x, t.Points[1].y, true)
            });
        }

        /// <summary>The next point snaps to the middle of the entity clicked.</summary>
        public void SnapMidPointTool()
        {
            m_SnapMode = 2220;
        }

        /// <summary>The next point snaps to the nearest defining point of the entity clicked.</summary>
        public void SnapObjectTool()
        {
            m_SnapMode = 2221;
        }

        /// <summary>
        /// The host's own tool: every click is passed on as UserToolLButtonDown in drawing units;
        /// after nClicks clicks the tool ends with ToolComplete.
        /// </summary>
        public void UserTool(int nClicks)
        {
            StartTool(new ControlTool
            {
                Id = IdUserTool, Clicks = Math.Max(1, nClicks), Rubber = nClicks > 1,
                OnClick = t => UserToolLButtonDown?.Invoke(t.Points[t.Points.Count - 1].x, t.Points[t.Points.Count - 1].y)
            });
        }

        #endregion

        /// <summary>A small modal window asking for numbers; null when cancelled.</summary>
        private double[] AskValues(string title, string[] labels, double[] values)
        {
            using (Form f = new Form { Text = title, FormBorderStyle = FormBorderStyle.FixedDialog, MinimizeBox = false, MaximizeBox = false,
                                       StartPosition = FormStartPosition.CenterParent, ClientSize = new Size(260, 40 + 30 * labels.Length) })
            {
                NumericUpDown[] boxes = new NumericUpDown[labels.Length];
                for (int i = 0; i < labels.Length; i++)
                {
                    f.Controls.Add(new Label { Text = labels[i], Location = new Point(8, 10 + 30 * i), AutoSize = true });
                    boxes[i] = new NumericUpDown { Location = new Point(160, 8 + 30 * i), Width = 90, Minimum = 1, Maximum = 3600, DecimalPlaces = labels[i].Contains("angle") ? 1 : 0, Value = (decimal)Math.Max(1, values[i]) };
                    f.Controls.Add(boxes[i]);
                }
                Button ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(90, 10 + 30 * labels.Length) };
                Button cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(175, 10 + 30 * labels.Length) };
                f.Controls.Add(ok);
                f.Controls.Add(cancel);
                f.AcceptButton = ok;
                f.CancelButton = cancel;
                if (f.ShowDialog(this) != DialogResult.OK) return null;
                double[] result = new double[labels.Length];
                for (int i = 0; i < labels.Length; i++) result[i] = (double)boxes[i].Value;
                return result;
            }
        }

        #region Tool feedback

        private void DrawToolFeedback(Graphics g)
        {
            if (m_Tool == null || m_Tool.Points.Count == 0) return;
            Point2D last = m_Tool.Points[m_Tool.Points.Count - 1];
            PointF a = WorldToScreen(last.x, last.y);
            PointF b = WorldToScreen(m_LastMouseWorld.x, m_LastMouseWorld.y);
            using (Pen pen = new Pen(Color.Gray) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dash })
            {
                if (m_Tool.RubberBox)
                {
                    g.DrawRectangle(pen, Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Abs(b.X - a.X), Math.Abs(b.Y - a.Y));
                }
                else if (m_Tool.Rubber)
                {
                    g.DrawLine(pen, a, b);
                }
                foreach (Point2D p in m_Tool.Points)
                {
                    PointF s = WorldToScreen(p.x, p.y);
                    g.DrawRectangle(pen, s.X - 2, s.Y - 2, 4, 4);
                }
            }
        }

        #endregion
    }
}
