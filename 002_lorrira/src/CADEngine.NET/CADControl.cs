using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// The CAD control the programs put on their forms. It owns one drawing database (DBase, whose
    /// m_CAD points back here), paints its entities with GDI+, maps the mouse and keyboard to the
    /// active tool and raises the events the hosts handle. The hosts reach the kernel only through
    /// this control. World y grows upwards; the view is a centre and a scale (pixels per unit).
    /// </summary>
    public partial class CADControl : UserControl
    {
        internal DBase m_DB;
        private readonly CommandMgr m_CmdMgr = new CommandMgr();

        // View: world point at the centre of the client area and pixels per drawing unit.
        private double m_ViewCx, m_ViewCy, m_ViewScale = 20.0;
        private readonly Stack<double[]> m_ZoomStack = new Stack<double[]>();
        private Timer m_DelayZoomTimer;

        // Display switches.
        private bool m_ShowConstructionPoints;
        private bool m_ShowHandlePoints;
        private bool m_PreviewMode;
        private bool m_AutoFocus = true;
        private HScrollBar m_HScroll;
        private VScrollBar m_VScroll;
        private bool m_ScrollBarsShown;

        // Command line and keyboard.
        private string m_CommandLine = "";
        private bool m_InterceptCommand;
        private int m_IgnoreMouseMessages;
        private Point2D m_LastMouseWorld = new Point2D(0, 0);

        // A press on the selection with no tool running: where it was (world, screen) and whether it is a drag yet.
        private Point2D m_DragFrom;
        private Point m_DragPress;
        private bool m_Dragging;

        public CADControl()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer |
                     ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = Color.White;
            m_DB = new DBase();
            m_DB.m_CAD = this;
            InitEntityDefaults();
        }

        #region View transform

        /// <summary>The client area less the scroll bars when shown: the part the drawing is seen in.</summary>
        private Size ViewSize
        {
            get
            {
                Size s = ClientSize;
                if (m_HScroll != null && m_ScrollBarsShown)
                {
                    s.Height -= m_HScroll.Height;
                    s.Width -= m_VScroll.Width;
                }
                return s;
            }
        }

        internal PointF WorldToScreen(double x, double y)
        {
            return new PointF((float)((x - m_ViewCx) * m_ViewScale + ViewSize.Width / 2.0),
                              (float)(ViewSize.Height / 2.0 - (y - m_ViewCy) * m_ViewScale));
        }

        internal Point2D ScreenToWorld(int sx, int sy)
        {
            return new Point2D((sx - ViewSize.Width / 2.0) / m_ViewScale + m_ViewCx,
                               (ViewSize.Height / 2.0 - sy) / m_ViewScale + m_ViewCy);
        }

        private void PushZoom()
        {
            m_ZoomStack.Push(new[] { m_ViewCx, m_ViewCy, m_ViewScale });
        }

        /// <summary>Shows the world box (x0,y0)-(x1,y1) whole, centred, with a small margin.</summary>
        internal void ZoomToBox(double x0, double y0, double x1, double y1, bool remember)
        {
            if (remember) PushZoom();
            double w = Math.Abs(x1 - x0), h = Math.Abs(y1 - y0);
            m_ViewCx = (x0 + x1) / 2.0;
            m_ViewCy = (y0 + y1) / 2.0;
            int cw = Math.Max(ViewSize.Width, 1), ch = Math.Max(ViewSize.Height, 1);
            if (w < 1e-9 && h < 1e-9) { Invalidate(); return; }
            double sx = w < 1e-9 ? double.MaxValue : cw / w;
            double sy = h < 1e-9 ? double.MaxValue : ch / h;
            m_ViewScale = Math.Min(sx, sy) * 0.95;
            Invalidate();
        }

        private void ZoomBy(double factor)
        {
            PushZoom();
            m_ViewScale *= factor;
            Invalidate();
        }

        /// <summary>The world window now shown: lower-left and upper-right corners.</summary>
        public void GetCurrentZoom(ref double x0, ref double y0, ref double x1, ref double y1)
        {
            Point2D ll = ScreenToWorld(0, ViewSize.Height);
            Point2D ur = ScreenToWorld(ViewSize.Width, 0);
            x0 = ll.x; y0 = ll.y; x1 = ur.x; y1 = ur.y;
        }

        public void ZoomAllTool()
        {
            double x0, y0, x1, y1;
            if (GetDrawingExtents(out x0, out y0, out x1, out y1))
                ZoomToBox(x0, y0, x1, y1, true);
        }

        /// <summary>
        /// Zooms to the whole drawing after ms milliseconds, so that a form that is still being
        /// laid out has its final size when the zoom is computed.
        /// </summary>
        public void DelayZoomAllTool(int ms)
        {
            if (m_DelayZoomTimer == null)
            {
                m_DelayZoomTimer = new Timer();
                m_DelayZoomTimer.Tick += (s, e) => { m_DelayZoomTimer.Stop(); ZoomAllTool(); };
            }
            m_DelayZoomTimer.Stop();
            m_DelayZoomTimer.Interval = Math.Max(ms, 1);
            m_DelayZoomTimer.Start();
        }

        public void ZoomInTool()
        {
            ZoomBy(2.0);
        }

        public void ZoomOutTool()
        {
            ZoomBy(0.5);
        }

        public void ZoomPreviousTool()
        {
            if (m_ZoomStack.Count > 0)
            {
                double[] v = m_ZoomStack.Pop();
                m_ViewCx = v[0]; m_ViewCy = v[1]; m_ViewScale = v[2];
                Invalidate();
            }
        }

        public void ZoomSelectedTool()
        {
            double x0, y0, x1, y1;
            if (GetSelectionExtents(out x0, out y0, out x1, out y1))
                ZoomToBox(x0, y0, x1, y1, true);
        }

        public void RedrawTool()
        {
            Invalidate();
            Update();
        }

        public void ShowScrollBars(bool show)
        {
            if (show && m_HScroll == null)
            {
                m_HScroll = new HScrollBar { Dock = DockStyle.Bottom, Minimum = -100, Maximum = 100, Value = 0 };
                m_VScroll = new VScrollBar { Dock = DockStyle.Right, Minimum = -100, Maximum = 100, Value = 0 };
                m_HScroll.Scroll += (s, e) => ScrollView(e, true);
                m_VScroll.Scroll += (s, e) => ScrollView(e, false);
                Controls.Add(m_HScroll);
                Controls.Add(m_VScroll);
            }
            m_ScrollBarsShown = show;
            if (m_HScroll != null)
            {
                m_HScroll.Visible = show;
                m_VScroll.Visible = show;
            }
        }

        // Scroll bars pan by a tenth of the view for each step away from the middle.
        private void ScrollView(ScrollEventArgs e, bool horz)
        {
            int delta = e.NewValue - e.OldValue;
            if (delta == 0) return;
            double span = (horz ? ViewSize.Width : ViewSize.Height) / m_ViewScale;
            if (horz) m_ViewCx += delta * span / 10.0;
            else m_ViewCy -= delta * span / 10.0;
            Invalidate();
        }

        public void SetAutoFocus(bool autoFocus)
        {
            m_AutoFocus = autoFocus;
        }

        public void SetConstructionPoint(bool show)
        {
            m_ShowConstructionPoints = show;
        }

        public bool GetConstructionPoint()
        {
            return m_ShowConstructionPoints;
        }

        public void SetHandlePoint(bool show)
        {
            m_ShowHandlePoints = show;
        }

        /// <summary>
        /// Preview mode shows the drawing as it will print: no selection highlight, handle or
        /// construction points, and no tool feedback.
        /// </summary>
        public void SetPreviewMode(bool preview)
        {
            m_PreviewMode = preview;
            Invalidate();
        }

        #endregion

        #region Painting

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            RenderOptions ro = new RenderOptions
            {
                Map = WorldToScreen,
                PixelsPerUnit = m_ViewScale,
                HighlightSelection = !m_PreviewMode,
                LineWidthScale = 1.0f
            };
            RenderDrawing(g, ro);
            if (m_Dragging)
            {
                lorrira.Matrix M = new lorrira.Matrix().Translate(m_LastMouseWorld.x - m_DragFrom.x, m_LastMouseWorld.y - m_DragFrom.y);
                foreach (Entity d in SelectedEntities()) DrawEntity(g, d, M, ro, true, 0);
            }
            if (!m_PreviewMode) DrawToolFeedback(g);
            m_DB.m_DrawingModified = false;
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            Invalidate();
        }

        #endregion

        #region Mouse and keyboard

        protected override void OnMouseEnter(EventArgs e)
        {
            base.OnMouseEnter(e);
            if (m_AutoFocus) Focus();
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (!Focused) Focus();
            if (m_IgnoreMouseMessages > 0)
            {
                m_IgnoreMouseMessages--;
                return;
            }
            if (e.Button == MouseButtons.Left)
            {
                Point2D p = SnapPoint(ScreenToWorld(e.X, e.Y));
                // With no tool running, a press on the selection may be a drag: its pick waits for the release.
                Entity hit = m_Tool == null ? EntityAt(p) : null;
                if (hit != null && hit.IsSelected())
                {
                    m_DragFrom = p;
                    m_DragPress = e.Location;
                    return;
                }
                ToolClick(p, ModifierKeys);
            }
            else if (e.Button == MouseButtons.Right)
            {
                ProcessKey(Keys.Enter);
            }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            m_LastMouseWorld = ScreenToWorld(e.X, e.Y);
            if (m_DragFrom != null && (Math.Abs(e.X - m_DragPress.X) > 3 || Math.Abs(e.Y - m_DragPress.Y) > 3)) m_Dragging = true;
            if (m_Dragging || (m_Tool != null && m_Tool.Points.Count > 0)) Invalidate();
        }

        /// <summary>
        /// The release of a press on the selection: after a drag the selection is moved by it,
        /// completing as the move tool's (2139) does, before it moves; without one it is the pick.
        /// </summary>
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (m_DragFrom == null || e.Button != MouseButtons.Left) return;
            Point2D from = m_DragFrom, to = ScreenToWorld(e.X, e.Y);
            bool drag = m_Dragging;
            m_DragFrom = null;
            m_Dragging = false;
            if (!drag) ToolClick(from, ModifierKeys);
            else
            {
                ToolComplete?.Invoke(IdMove);
                MoveSelected(from.x, from.y, to.x, to.y);
            }
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            Point2D before = ScreenToWorld(e.X, e.Y);
            m_ViewScale *= e.Delta > 0 ? 1.25 : 0.8;
            Point2D after = ScreenToWorld(e.X, e.Y);
            m_ViewCx += before.x - after.x;
            m_ViewCy += before.y - after.y;
            Invalidate();
        }

        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Enter:
                case Keys.Escape:
                case Keys.Space:
                case Keys.Delete:
                case Keys.Back:
                    return true;
            }
            return base.IsInputKey(keyData);
        }

        /// <summary>
        /// The characters of a typed command or number are the control's own, so the form does not
        /// take them as menu mnemonics while the drawing has the focus.
        /// </summary>
        protected override bool IsInputChar(char charCode)
        {
            return IsCommandChar(charCode) || base.IsInputChar(charCode);
        }

        private static bool IsCommandChar(char c)
        {
            return char.IsLetterOrDigit(c) || c == '.' || c == ',' || c == '-';
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (ProcessKey(e.KeyCode)) e.Handled = true;
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            char c = e.KeyChar;
            if (IsCommandChar(c))
            {
                TypeChar(c);
                e.Handled = true;
            }
        }

        /// <summary>
        /// Escape, Space, Enter and Delete are passed to the host as events (Enter also ends a
        /// multi-click tool such as the continuous line); Backspace edits the command line.
        /// </summary>
        internal bool ProcessKey(Keys key)
        {
            switch (key)
            {
                case Keys.Escape:
                    EscapeKey?.Invoke();
                    return true;
                case Keys.Space:
                    SpaceBar?.Invoke();
                    return true;
                case Keys.Enter:
                    if (m_Tool != null && m_Tool.EndsOnEnter && m_CommandLine.Length == 0)
                        FinishTool();
                    // A host that does not handle Enter leaves the typed entry to the control.
                    if (EnterKey != null) EnterKey();
                    else ProcessEnterKey();
                    return true;
                case Keys.Delete:
                    DeleteKey?.Invoke();
                    return true;
                case Keys.Back:
                    if (m_CommandLine.Length > 0)
                    {
                        m_CommandLine = m_CommandLine.Substring(0, m_CommandLine.Length - 1);
                        NewCommandLine?.Invoke();
                    }
                    return true;
            }
            return false;
        }

        /// <summary>
        /// One typed character. Letters build a two-letter command looked up in the CommandMgr
        /// table; numbers (with '.', ',' and '-') build a distance or an x,y entry that Enter sends.
        /// </summary>
        internal void TypeChar(char c)
        {
            m_CommandLine += char.ToUpperInvariant(c);
            NewCommandLine?.Invoke();
            if (char.IsLetter(m_CommandLine[0]) && m_CommandLine.Length >= 2)
            {
                string cmd = m_CommandLine.Substring(0, 2);
                int id = m_CmdMgr.FindIDByCmdName(cmd);
                m_CommandLine = "";
                NewCommandLine?.Invoke();
                // A command typed in full came from no menu: no click is skipped for it.
                m_IgnoreMouseMessages = 0;
                if (id != 0) RunCommand(id);
            }
        }

        /// <summary>
        /// Starts the command with this id. With InterceptCommand(True) the host gets it through
        /// NewCommand and starts its own tool; otherwise the control runs its built-in tool.
        /// </summary>
        private void RunCommand(int id)
        {
            if (m_InterceptCommand)
            {
                NewCommand?.Invoke(id);
                // The hosts only record a move and leave it to the control's own tool.
                if (id != IdMove) return;
            }
            Action start;
            if (m_BuiltInTools.TryGetValue(id, out start)) start();
            else NewCommand?.Invoke(id);
        }

        public void InterceptCommand(bool intercept)
        {
            m_InterceptCommand = intercept;
        }

        public string GetCommandLine()
        {
            return m_CommandLine;
        }

        public void ClearCommand()
        {
            if (m_CommandLine.Length == 0) return;
            m_CommandLine = "";
            NewCommandLine?.Invoke();
        }

        /// <summary>
        /// Sends a typed number: "x,y" raises XY, a single value raises DirectDistance (the host
        /// converts units and answers with SetXYPoint / SetDirectDistancePoint).
        /// </summary>
        public void ProcessEnterKey()
        {
            string line = m_CommandLine.Trim();
            m_CommandLine = "";
            if (line.Length == 0) return;
            var inv = System.Globalization.CultureInfo.InvariantCulture;
            string[] parts = line.Split(',');
            double x, y;
            if (parts.Length == 2 &&
                double.TryParse(parts[0], System.Globalization.NumberStyles.Float, inv, out x) &&
                double.TryParse(parts[1], System.Globalization.NumberStyles.Float, inv, out y))
            {
                // Without a handler (that converts units) the point is used as typed.
                if (XY != null) XY(x, y);
                else SetXYPoint(x, y);
            }
            else if (parts.Length == 1 && double.TryParse(line, System.Globalization.NumberStyles.Float, inv, out x))
            {
                if (m_Tool != null && m_Tool.Id == IdLinDim) DimDistInput?.Invoke(x);
                if (DirectDistance != null) DirectDistance(x);
                else SetDirectDistancePoint(x);
            }
            NewCommandLine?.Invoke();
            // A typed entry sent with Enter came from no menu: the next click counts.
            m_IgnoreMouseMessages = 0;
        }

        public void SetIgnoreNextMouseMessage(int count)
        {
            m_IgnoreMouseMessages = count;
        }

        #endregion

        #region Events

        public event DeSelectAllEventHandler DeSelectAllEvent;
        public event SelectObjectEventHandler SelectObjectEvent;
        public event DeleteKeyEventHandler DeleteKey;
        public event EscapeKeyEventHandler EscapeKey;
        public event EnterKeyEventHandler EnterKey;
        public event SpaceBarEventHandler SpaceBar;
        public event DrawingModifiedEventHandler DrawingModified;
        public event NewCommandLineEventHandler NewCommandLine;
        public event NewMessageEventHandler NewMessage;
        public event ToolCompleteEventHandler ToolComplete;
        public event NewCommandEventHandler NewCommand;
        public event DimDistInputEventHandler DimDistInput;
        public event DirectDistanceEventHandler DirectDistance;
        public event MeasureDistanceSegmentLengthEventHandler MeasureDistanceSegmentLength;
        public event MeasureAngleToolCompleteEventHandler MeasureAngleToolComplete;
        public event ToolMeasureXYCompleteEventHandler ToolMeasureXYComplete;
        public event XYEventHandler XY;
        public event UserToolLButtonDownEventHandler UserToolLButtonDown;

        /// <summary>Marks the drawing changed and tells the host.</summary>
        internal void OnDrawingModified()
        {
            m_DB.m_DrawingModified = true;
            m_DB.DrawingModified();
            DrawingModified?.Invoke();
            Invalidate();
        }

        internal void RaiseSelectObject()
        {
            SelectObjectEvent?.Invoke();
        }

        internal void RaiseDeSelectAll()
        {
            DeSelectAllEvent?.Invoke();
        }

        #endregion
    }
}
