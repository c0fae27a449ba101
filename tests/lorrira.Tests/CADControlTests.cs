using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using CADEngine.NET;
using Xunit;

namespace lorrira.Tests
{
    /// <summary>
    /// The control as the programs use it: entities through handles, selection and its edits,
    /// symbols from a DXF file, .las and .dxf files, tools driven by clicks and keys, printing.
    /// </summary>
    public class CADControlTests
    {
        private static CADControl NewCad()
        {
            return new CADControl { Size = new Size(400, 300) };
        }

        /// <summary>The 10 x 6 outline with an arched top (lines and an arc) on layer 1, blue.</summary>
        private static void DrawPiece(CADControl cad)
        {
            cad.SetLayer(-1, 1);
            cad.SetColor(-1, Color.Blue);
            cad.AddLine(0, 0, 10, 0);
            cad.AddLine(10, 0, 10, 6);
            cad.AddArc(10, 6, 5, 9, 0, 6);
            cad.AddLine(0, 6, 0, 0);
        }

        private static int LastHandle(CADControl cad)
        {
            int h = -1;
            Assert.True(cad.Last(ref h));
            return h;
        }

        /// <summary>The points of the last entity drawn (the seam allowance), as "x,y" to three places.</summary>
        private static List<string> LastPoints(CADControl cad)
        {
            var pts = new List<string>();
            double x = 0, y = 0;
            for (int i = 0; cad.GetPoint(LastHandle(cad), i, ref x, ref y); i++) pts.Add(x.ToString("0.###") + "," + y.ToString("0.###"));
            return pts;
        }

        [Fact]
        public void AddedEntities_ReadBackThroughHandles()
        {
            CADControl cad = NewCad();
            DrawPiece(cad);
            int arc = LastHandle(cad) - 1;
            double cx = 0, cy = 0, r = 0, start = 0, span = 0, x = 0, y = 0, len = 0;
            Assert.Equal(8, cad.GetKind(arc));
            Assert.True(cad.GetArcData(arc, ref cx, ref cy, ref r, ref start, ref span));
            Assert.Equal(5.0, cx, 6);                      // circle through (10,6), (5,9), (0,6)
            Assert.Equal(10.0 / 3, cy, 6);
            Assert.Equal(17.0 / 3, r, 6);
            Assert.True(span > 0);                         // start (10,6) to end (0,6) through the top: counter-clockwise
            Assert.True(cad.GetPoint(arc, 1, ref x, ref y));
            Assert.Equal(0.0, x, 9);                       // host numbering: 0 start, 1 end, 2 middle
            Assert.True(cad.GetPoint(arc, 2, ref x, ref y));
            Assert.Equal(5.0, x, 6);
            Assert.Equal(9.0, y, 6);
            Assert.True(cad.EntityLength(0, ref len));
            Assert.Equal(10.0, len, 9);

            cad.SetTextHeight(-1, 0.5);
            Assert.True(cad.AddText(1, 2, "Front"));
            int t = LastHandle(cad);
            Assert.Equal((int)CADDefs.Kind.kText, cad.GetKind(t));
            Assert.Equal("Front", cad.GetTextString(t));
            Assert.Equal(0.5, cad.GetTextHeight(t));
            Assert.Equal(1, cad.GetLayer(t));

            int red = 0, green = 0, blue = 0;
            cad.SetColor(t, Color.FromArgb(10, 20, 30));
            Assert.True(cad.GetColorRGB(t, ref red, ref green, ref blue));
            Assert.Equal(new[] { 10, 20, 30 }, new[] { red, green, blue });
            Assert.True(cad.SetXData(t, 5, 42));
            Assert.Equal(42, cad.GetXData(t, 5));

            Assert.True(cad.SetErased(t, true));
            Assert.False(cad.IsValid(t));
            cad.PurgeErased();
            Assert.Equal(3, LastHandle(cad));
            cad.ClearDrawing();
            Assert.True(cad.IsDrawingEmpty());
        }

        [Fact]
        public void FilteredSelection_IsMovedMirroredAndErased()
        {
            CADControl cad = NewCad();
            DrawPiece(cad);
            cad.SetLayer(-1, 2);
            cad.SetColor(-1, Color.Red);
            cad.AddCircle(5, 3, 6, 3);

            // Colour filter (the Color overload) picks the red circle only.
            cad.SetSelectionFilter(-1, -1, Color.Red, -1, -1);
            cad.SetSelectionFilterActive(true);
            Assert.True(cad.SelectAll());
            Assert.Equal(1, cad.GetSelectionCount());
            cad.ClearSelectionFilter();
            cad.DeSelectAll();

            // Layer filter and a window round the whole piece.
            Assert.True(cad.SetSelectionFilter(-1, 1, -1, -1, -1));
            cad.SetSelectionFilterActive(true);
            Assert.True(cad.SelectWindow(-1, -1, 11, 10));
            Assert.Equal(4, cad.GetSelectionCount());
            cad.ClearSelectionFilter();

            Assert.True(cad.MoveSelected(0, 0, 20, 0));
            double x0 = 0, y0 = 0, x1 = 0, y1 = 0;
            int h = -1;
            Assert.True(cad.FirstSelected(ref h));
            Assert.True(cad.GetEntityExtents(h, ref x0, ref y0, ref x1, ref y1));
            Assert.Equal(20.0, x0, 9);
            Assert.Equal(30.0, x1, 9);

            // Mirror a copy across x = 40: the moved piece stays, its copy lands on 50..60.
            Assert.True(cad.MirrorSelected(40, 0, 40, 1, true));
            Assert.Equal(4, cad.GetSelectionCount());
            Assert.True(cad.FirstSelected(ref h));
            Assert.True(cad.GetEntityExtents(h, ref x0, ref y0, ref x1, ref y1));
            Assert.Equal(50.0, x0, 9);

            Assert.True(cad.EraseSelected());
            cad.PurgeErased();
            int count = 0;
            for (bool more = cad.First(ref h); more; more = cad.Next(ref h)) count++;
            Assert.Equal(5, count);                        // the moved piece and the circle
            Assert.False(cad.IsAnythingSelected());
        }

        /// <summary>
        /// A 10 x 6 piece whose centre front (x = 0) is in the marking colour: the selected cut
        /// lines form an open chain, and its allowance stops square at the centre front.
        /// </summary>
        [Fact]
        public void SeamAllowance_OfAnOpenChain_StopsAtItsEnds()
        {
            CADControl cad = NewCad();
            cad.SetLayer(-1, 100);
            cad.SetColor(-1, Color.Blue);
            cad.AddLine(0, 0, 10, 0);
            cad.AddLine(10, 6, 10, 0);
            cad.AddLine(10, 6, 0, 6);
            cad.SetColor(-1, Color.FromArgb(3, 3, 3));
            cad.AddLine(0, 6, 0, 0);
            cad.SetSeamAllowanceColor(Color.Red);
            cad.SetSeamAllowanceLayer(100);
            cad.SetSelectionFilter(-1, 100, Color.Blue, -1, -1);
            cad.SetSelectionFilterActive(true);
            Assert.True(cad.SelectAll());

            // With area: one closed band from the chain's end, round the offset, back along the chain.
            Assert.True(cad.CreateSeamAllowanceWithAreaFromSelected(1, true));
            int h = LastHandle(cad);
            Assert.Equal(19, cad.GetKind(h));                  // polyline
            Assert.Equal(new[] { "0,0", "0,-1", "11,-1", "11,7", "0,7", "0,6", "10,6", "10,0" }, LastPoints(cad));

            // As lines, square corners: the offset path and the two end lines, not closed.
            Assert.True(cad.SelectAll());
            Assert.True(cad.CreateSeamAllowanceFromSelected(1, false));
            Assert.Equal(h + 7, LastHandle(cad));
            double x0 = 0, y0 = 0, x1 = 0, y1 = 0;
            for (int l = h + 1; l <= h + 7; l++)
            {
                Assert.True(cad.GetEntityExtents(l, ref x0, ref y0, ref x1, ref y1));
                Assert.True(x0 > -1e-9);                   // nothing crosses the centre front
            }
        }

        /// <summary>
        /// A 10 x 6 piece whose neck (0,4 to 3,6) and hem are markings, so its cut lines are two runs
        /// with a gap, and whose side is drawn upwards against the chain: the allowance chains them
        /// end to end, across the neck, and does not run back down inside the side.
        /// </summary>
        [Fact]
        public void SeamAllowance_OfAChainWithAGap_TakesEachLineTheWayTheChainRuns()
        {
            CADControl cad = NewCad();
            cad.AddLine(0, 0, 0, 4);
            cad.AddLine(3, 6, 10, 6);
            cad.AddLine(10, 0, 10, 6);
            cad.SelectAll();
            Assert.True(cad.CreateSeamAllowanceWithAreaFromSelected(1, true));
            Assert.Equal(new[] { "10,0", "11,0", "11,7", "2.697,7", "-1,4.535", "-1,0", "0,0", "0,4", "3,6", "10,6" }, LastPoints(cad));
        }

        /// <summary>
        /// A piece with a sharp point (a 10 degree corner at the top): its mitred allowance stops
        /// within a few allowances of the point, the corner cut square, not in a spike far past it.
        /// </summary>
        [Fact]
        public void SeamAllowance_AtASharpCorner_IsCutSquare()
        {
            CADControl cad = NewCad();
            double top = 5 / Math.Tan(5 * Math.PI / 180);
            cad.AddLine(-5, 0, 5, 0);
            cad.AddLine(5, 0, 0, top);
            cad.AddLine(0, top, -5, 0);
            cad.SelectAll();
            Assert.True(cad.CreateSeamAllowanceWithAreaFromSelected(1, true));
            double x0 = 0, y0 = 0, x1 = 0, y1 = 0;
            Assert.True(cad.GetEntityExtents(LastHandle(cad), ref x0, ref y0, ref x1, ref y1));
            Assert.True(y1 - top < 4, (y1 - top).ToString());
            Assert.Equal(-1.0, y0, 9);                     // the blunt corners are still mitred
        }

        /// <summary>
        /// An L-shaped piece with square (unmitred) corners: at its inside corner (4,4) the two offset
        /// lines meet at (4.5,4.5), with no loop back onto the piece; the outside corners are cut square.
        /// </summary>
        [Fact]
        public void SeamAllowance_AtAnInsideCorner_TakesTheOffsetLinesMeetingPoint()
        {
            CADControl cad = NewCad();
            double[] c = { 0, 0, 10, 0, 10, 4, 4, 4, 4, 10, 0, 10, 0, 0 };
            for (int i = 0; i < 12; i += 2) cad.AddLine(c[i], c[i + 1], c[i + 2], c[i + 3]);
            cad.SelectAll();
            Assert.True(cad.CreateSeamAllowanceWithAreaFromSelected(0.5, false));
            Assert.Equal(new[] { "-0.5,0", "0,-0.5", "10,-0.5", "10.5,0", "10.5,4", "10,4.5", "4.5,4.5", "4.5,10", "4,10.5", "0,10.5", "-0.5,10" }, LastPoints(cad));
        }

        /// <summary>
        /// A piece cut on the fold (x = 0, not selected) whose fold line runs from the fold to its side in
        /// the piece's layer and colour: the allowance runs round the outline's three lines only.
        /// </summary>
        [Fact]
        public void SeamAllowance_LeavesOutALooseLineInsideThePiece()
        {
            CADControl cad = NewCad();
            double[] c = { 0, 6, 4, 6, 4, 0, 0, 0 };
            for (int i = 0; i < 6; i += 2) cad.AddLine(c[i], c[i + 1], c[i + 2], c[i + 3]);
            cad.AddLine(0, 3, 4, 3);
            cad.SelectAll();
            Assert.True(cad.CreateSeamAllowanceWithAreaFromSelected(0.5, false));
            Assert.Equal(new[] { "0,0", "0,-0.5", "4,-0.5", "4.5,0", "4.5,6", "4,6.5", "0,6.5", "0,6", "4,6", "4,0" }, LastPoints(cad));
        }

        /// <summary>Zoom All fits the drawing into the part of the control that the scroll bars leave.</summary>
        [Fact]
        public void ZoomAll_KeepsTheDrawingClearOfTheScrollBars()
        {
            CADControl cad = NewCad();
            cad.ShowScrollBars(true);
            cad.AddLine(0, 0, 40, 30);
            cad.ZoomAllTool();
            PointF ll = cad.WorldToScreen(0, 0), ur = cad.WorldToScreen(40, 30);
            Assert.True(ll.Y < cad.Controls.OfType<System.Windows.Forms.HScrollBar>().Single().Top);
            Assert.True(ur.X < cad.Controls.OfType<System.Windows.Forms.VScrollBar>().Single().Left);
            Assert.True(ll.X > 0 && ur.Y > 0);
        }

        [Fact]
        public void SymbolFromDxfFile_IsInsertedScaledTurnedAndExploded()
        {
            // A symbol library: the piece made into symbol "FRONT" and saved as DXF.
            string dxf = KernelTestData.TempFile("lib.dxf");
            CADControl lib = NewCad();
            DrawPiece(lib);
            lib.SelectAll();
            Assert.True(lib.SymbolCreateAutoRefPoint("FRONT"));
            Assert.True(lib.SaveDXF(dxf));

            CADControl cad = NewCad();
            Assert.True(cad.LoadDXFDefs(dxf));
            Assert.True(cad.IsDrawingEmpty());
            Assert.Equal(1, cad.GetSymbolDefinitionCount());
            Assert.Equal("FRONT", cad.GetFirstSymbolDefName());
            Assert.Equal("", cad.GetNextSymbolDefName());

            Assert.True(cad.AddSymbol("FRONT", 100, 100));
            int s = LastHandle(cad);
            Assert.Equal(14, cad.GetKind(s));
            Assert.Equal("FRONT", cad.GetSymbolName(s));
            Assert.True(cad.SetSymScale(s, 2, 2));
            Assert.True(cad.SetSymAngle(s, Math.PI / 2));
            double x0 = 0, y0 = 0, x1 = 0, y1 = 0;
            Assert.True(cad.GetEntityExtents(s, ref x0, ref y0, ref x1, ref y1));
            Assert.Equal(18.0, x1 - x0, 2);                // 10 x 9 piece, doubled and turned upright
            Assert.Equal(20.0, y1 - y0, 2);

            cad.SelectAll();
            cad.ExplodeTool();
            List<int> kinds = new List<int>();
            int h = -1;
            for (bool more = cad.First(ref h); more; more = cad.Next(ref h)) kinds.Add(cad.GetKind(h));
            kinds.Sort();
            Assert.Equal(new[] { 1, 1, 1, 8 }, kinds.ToArray());
            cad.UnloadUnusedSymbolDefinitions();
            Assert.Equal(0, cad.GetSymbolDefinitionCount());
        }

        [Fact]
        public void LasAndDxfFiles_RoundTrip()
        {
            CADControl cad = NewCad();
            DrawPiece(cad);
            cad.SetTextHeight(-1, 0.75);
            cad.SetTextAngle(-1, 0.5);
            cad.AddText(2, 2, "Size 12");
            cad.SetXData(LastHandle(cad), 4, 7);
            cad.AddArc(0, 0, 1, 1, 2, 0);                  // clockwise arc
            cad.SetLayerDisplay(5, false);

            string las = KernelTestData.TempFile("piece.las");
            Assert.True(cad.SaveLAS(las));
            CADControl back = NewCad();
            Assert.True(back.LoadLAS(las));
            int t = 4, a = 5;
            Assert.Equal("Size 12", back.GetTextString(t));
            Assert.Equal(0.5, back.GetTextAngle(t), 12);
            Assert.Equal(7, back.GetXData(t, 4));
            double cx = 0, cy = 0, r = 0, start = 0, span = 0;
            Assert.True(back.GetArcData(a, ref cx, ref cy, ref r, ref start, ref span));
            Assert.True(span < 0);
            Assert.False(back.GetLayerDisplay(5));
            int red = 0, g = 0, b = 0;
            back.GetColorRGB(0, ref red, ref g, ref b);
            Assert.Equal(255, b);

            string dxf = KernelTestData.TempFile("piece.dxf");
            Assert.True(cad.SaveDXF(dxf));
            CADControl fromDxf = NewCad();
            Assert.True(fromDxf.LoadDXF(dxf));
            double x = 0, y = 0;
            Assert.Equal(1, fromDxf.GetKind(1));
            Assert.True(fromDxf.GetPoint(1, 1, ref x, ref y));
            Assert.Equal(10.0, x, 9);
            Assert.Equal(6.0, y, 9);
            Assert.Equal("Size 12", fromDxf.GetTextString(4));

            // Merging at a point adds the file's entities moved by that point.
            Assert.True(fromDxf.MergeDXFWithPoint(las, 100, 0));
            double x0 = 0, y0 = 0, x1 = 0, y1 = 0;
            Assert.True(fromDxf.GetEntityExtents(6, ref x0, ref y0, ref x1, ref y1));
            Assert.Equal(100.0, x0, 9);
            Assert.False(NewCad().LoadLAS(dxf));
        }

        [Fact]
        public void ToolClicksAndKeys_RaiseTheHostEvents()
        {
            CADControl cad = NewCad();
            List<string> events = new List<string>();
            cad.UserToolLButtonDown += (x, y) => events.Add("down " + x + "," + y);
            cad.ToolComplete += id => events.Add("complete " + id);
            cad.NewCommand += id => events.Add("command " + id);
            cad.DrawingModified += () => events.Add("modified");
            cad.EscapeKey += () => events.Add("escape");
            cad.XY += (x, y) => events.Add("xy " + x + "," + y);

            cad.UserTool(2);
            cad.SetXYPoint(1, 2);
            Assert.Equal(2245, cad.GetCurrentToolId());
            Assert.Equal(1, cad.GetCurrentToolState());
            cad.SetXYPoint(3, 4);
            Assert.Equal(new[] { "down 1,2", "down 3,4", "complete 2245" }, events.ToArray());
            Assert.Equal(0, cad.GetCurrentToolId());

            events.Clear();
            cad.LineTool();
            cad.SetXYPoint(0, 0);
            cad.SetXYPoint(5, 0);
            Assert.Equal(new[] { "modified", "complete 2120" }, events.ToArray());
            double len = 0;
            Assert.True(cad.EntityLength(LastHandle(cad), ref len));
            Assert.Equal(5.0, len);

            // Typed commands go to the host while it intercepts them; Enter sends typed x,y.
            events.Clear();
            cad.InterceptCommand(true);
            cad.TypeChar('z');
            cad.TypeChar('w');
            cad.TypeChar('2');
            cad.TypeChar(',');
            cad.TypeChar('3');
            Assert.Equal("2,3", cad.GetCommandLine());
            cad.ProcessEnterKey();
            cad.ProcessKey(System.Windows.Forms.Keys.Escape);
            Assert.Equal(new[] { "command 2273", "xy 2,3", "escape" }, events.ToArray());
        }

        /// <summary>The control with the user's keys and mouse at drawing points, as the form's message loop hands them on.</summary>
        private class UserCad : CADControl
        {
            public UserCad() { Size = new Size(400, 300); }

            /// <summary>A typed character: the form's dialog-char (mnemonic) pass first, then the control's own handling when not taken.</summary>
            public bool Type(char c, bool alt = false)
            {
                Message m = Message.Create(Handle, alt ? 0x0106 : 0x0102, (IntPtr)c, IntPtr.Zero);   // WM_SYSCHAR / WM_CHAR
                if (PreProcessMessage(ref m)) return false;
                WndProc(ref m);
                return true;
            }

            private MouseEventArgs At(double x, double y)
            {
                PointF s = WorldToScreen(x, y);
                return new MouseEventArgs(MouseButtons.Left, 1, (int)Math.Round(s.X), (int)Math.Round(s.Y), 0);
            }

            public void Click(double x, double y)
            {
                OnMouseDown(At(x, y));
                OnMouseUp(At(x, y));
            }

            public void Drag(double x0, double y0, double x1, double y1)
            {
                OnMouseDown(At(x0, y0));
                OnMouseMove(At(x1, y1));
                OnMouseUp(At(x1, y1));
            }
        }

        private static void AssertLine(CADControl cad, int h, double x0, double y0, double x1, double y1)
        {
            double ax = 0, ay = 0, bx = 0, by = 0;
            Assert.True(cad.GetPoint(h, 0, ref ax, ref ay));
            Assert.True(cad.GetPoint(h, 1, ref bx, ref by));
            Assert.Equal(new[] { x0, y0, x1, y1 }, new[] { ax, ay, bx, by });
        }

        [Fact]
        public void TypedLetters_ReachTheDrawing_NotTheMenuMnemonics()
        {
            using (Form f = new Form { ClientSize = new Size(400, 330) })
            {
                MenuStrip menu = new MenuStrip();
                ToolStripMenuItem create = new ToolStripMenuItem("&Create");
                create.DropDownItems.Add("Circle");
                menu.Items.Add(create);
                UserCad cad = new UserCad { Dock = DockStyle.Fill };
                f.Controls.Add(cad);
                f.Controls.Add(menu);
                f.MainMenuStrip = menu;
                f.Show();
                cad.Focus();

                Assert.True(cad.Type('c'));
                Assert.True(cad.Type('i'));
                Assert.False(create.DropDown.Visible);
                Assert.Equal(2033, cad.GetCurrentToolId());    // CI: the circle tool
                Assert.False(cad.Type('c', alt: true));        // Alt and the letter is the menu's
                f.Close();
            }
        }

        /// <summary>
        /// The host's command-line handler as the pattern editor writes it: a command line that
        /// differs from its upper-cased label asks the control to skip the next click.
        /// </summary>
        [Fact]
        public void FirstClickAfterATypedCommand_Counts_AMenuPickStillSkipsItsClick()
        {
            UserCad cad = new UserCad();
            string label = "";
            cad.NewCommandLine += () =>
            {
                string line = cad.GetCommandLine();
                if (line != label) cad.SetIgnoreNextMouseMessage(1);
                if (line != "") label = line.ToUpper();
            };
            cad.NewCommand += id => { if (id == 2120) { cad.LineTool(); label = "Line: click the first point."; } };
            cad.EnterKey += () => { cad.ProcessEnterKey(); label = ""; };
            cad.InterceptCommand(true);

            cad.TypeChar('l');
            cad.TypeChar('i');
            cad.ProcessKey(Keys.Enter);
            cad.Click(2, 8);
            cad.Click(6, 8);
            AssertLine(cad, LastHandle(cad), 2, 8, 6, 8);

            // Typed text left on the command line when a command is picked from a menu: the host
            // clears the line (as it does when the pick closes its docker) and the click is skipped.
            cad.TypeChar('l');
            cad.ClearCommand();
            cad.LineTool();
            cad.Click(0, 0);
            cad.Click(1, 1);
            cad.Click(1, 0);
            AssertLine(cad, LastHandle(cad), 1, 1, 1, 0);
        }

        [Fact]
        public void DraggingTheSelection_MovesIt_OneUndoStep()
        {
            UserCad cad = new UserCad();
            List<string> events = new List<string>();
            cad.DrawingModified += () => events.Add("modified");
            cad.ToolComplete += id => events.Add("complete " + id);
            cad.AddLine(0, 0, 4, 0);
            cad.AddLine(0, 2, 4, 2);
            cad.SelectAll();

            cad.Drag(2, 0, 5, 3);
            Assert.Equal(new[] { "complete 2139", "modified" }, events.ToArray());
            Assert.Equal(2, cad.GetSelectionCount());
            int h = -1;
            Assert.True(cad.FirstSelected(ref h));
            AssertLine(cad, h, 3, 3, 7, 3);

            cad.m_DB.Undo();
            cad.PurgeErased();
            AssertLine(cad, 0, 0, 0, 4, 0);
            AssertLine(cad, 1, 0, 2, 4, 2);

            // A press and release on the selection without a drag is a plain pick.
            events.Clear();
            cad.SelectAll();
            cad.Click(2, 2);
            Assert.Equal(1, cad.GetSelectionCount());
            Assert.Empty(events);
        }

        [Fact]
        public void TypedMove_ReachesTheHost_AndMovesTheSelectionFromABasePoint()
        {
            CADControl cad = NewCad();
            List<string> events = new List<string>();
            cad.NewCommand += id => events.Add("command " + id);
            cad.ToolComplete += id => events.Add("complete " + id);
            cad.DrawingModified += () => events.Add("modified");
            cad.InterceptCommand(true);
            cad.AddLine(0, 0, 2, 0);
            cad.SelectAll();

            cad.TypeChar('m');
            cad.TypeChar('v');
            Assert.Equal(2139, cad.GetCurrentToolId());
            cad.SetXYPoint(1, 1);
            cad.SetXYPoint(4, 5);
            Assert.Equal(new[] { "command 2139", "complete 2139", "modified" }, events.ToArray());
            int h = -1;
            cad.PurgeErased();
            Assert.True(cad.First(ref h));
            AssertLine(cad, h, 3, 4, 5, 4);
            Assert.False(cad.Next(ref h));                 // moved, not copied
        }

        [Fact]
        public void GeometryHelpers_IntersectAndLocate()
        {
            double x1 = 0, y1 = 0, x2 = 0, y2 = 0;
            // Half circle of radius 5 over the x axis, cut by the vertical line x = 3.
            Assert.Equal(1, CADControl.ComputeLineArcIntersection(3, -10, 3, -9, 5, 0, 0, 5, -5, 0, ref x1, ref y1, ref x2, ref y2));
            Assert.Equal(3.0, x1, 9);
            Assert.Equal(4.0, y1, 9);
            Assert.Equal(0.0, x2);
            Assert.Equal(2, CADControl.ComputeLineArcIntersection(-10, 3, 10, 3, 5, 0, 0, 5, -5, 0, ref x1, ref y1, ref x2, ref y2));
            Assert.Equal(0, CADControl.ComputeLineArcIntersection(-10, 6, 10, 6, 5, 0, 0, 5, -5, 0, ref x1, ref y1, ref x2, ref y2));

            Assert.Equal(1, CADControl.LocatePointAlongAnArc(5, 0, 0, 5, -5, 0, 5, 0, 5 * Math.PI / 2, ref x1, ref y1));
            Assert.Equal(0.0, x1, 9);
            Assert.Equal(5.0, y1, 9);
            Assert.Equal(1, CADControl.LocatePointAlongALine(0, 0, 3, 4, 0, 0, 10, ref x1, ref y1));
            Assert.Equal(6.0, x1, 9);
            Assert.Equal(0, CADControl.LocatePointAlongALine(1, 1, 1, 1, 0, 0, 10, ref x1, ref y1));
            Assert.Equal(Math.PI / 4, CADControl.ComputeLineAngle(0, 0, 1, 1), 12);
        }

        /// <summary>
        /// With no printer the pages go to files: the box that says where fits on the screen for a
        /// drawing of 65 pages (13 x 5 at full size on Letter).
        /// </summary>
        [Fact]
        public void PrintToFiles_SixtyFivePages_TheBoxFitsOnTheScreen()
        {
            CADControl cad = NewCad();
            cad.AddLine(0, 0, 97, 45);
            string las = KernelTestData.TempFile("big.las");
            cad.SaveLAS(las);
            cad.SetPrintScale(100);
            Rectangle box = Rectangle.Empty;
            using (Timer timer = new Timer { Interval = 50 })
            {
                timer.Tick += (s, a) =>
                {
                    foreach (Form f in Application.OpenForms.Cast<Form>().Where(w => w.Visible).ToList())
                    {
                        if (f is CADControl.PrintForm && f.Tag == null)
                        {
                            f.Tag = "printed";
                            Button print = f.Controls.OfType<FlowLayoutPanel>().SelectMany(p => p.Controls.OfType<Button>()).First(b => b.Text == "Print");
                            f.BeginInvoke((Action)print.PerformClick);
                        }
                        else if (f.GetType().Name.StartsWith("MessageBox"))
                        {
                            box = f.Bounds;
                            f.Close();
                        }
                    }
                };
                timer.Start();
                Assert.True(cad.PrintFile(las));
            }
            Assert.Equal(65, Directory.GetFiles(Path.GetDirectoryName(las), "big_page*.png").Length);
            // A few lines, however many pages: well inside the screen, its OK button within reach.
            Assert.InRange(box.Height, 1, Screen.PrimaryScreen.WorkingArea.Height / 4);
        }

        [Fact]
        public void PrintJob_TilesTheDrawingOverPagesWithMarks()
        {
            CADControl cad = NewCad();
            cad.AddLine(0, 0, 20, 0);
            cad.AddLine(20, 0, 20, 5);
            string las = KernelTestData.TempFile("print.las");
            cad.SaveLAS(las);

            cad.SetPrintScale(100);
            cad.SetPrintReferenceMarkStyle(0);
            CADControl.PrintJob job = cad.CreatePrintJob(las);
            job.Margin = 0.25;                             // 8 x 10.5 in printable on Letter
            job.TileOn = null;
            CADControl.LayoutTiles(job);
            Assert.Equal(3, job.Cols);                     // 20 in over 8 in wide pages
            Assert.Equal(1, job.Rows);

            job.TileOn[1] = false;                         // the middle page is not wanted
            List<string> pages = CADControl.PrintPagesToFiles(job, Path.ChangeExtension(las, null), 20);
            Assert.Equal(2, pages.Count);
            using (Bitmap page = new Bitmap(pages[0]))
            {
                Assert.Equal(170, page.Width);
                Assert.Equal(Color.Black.ToArgb(), page.GetPixel(5, 5).ToArgb());   // corner mark at the margin
            }

            job.Scale = 0;                                 // fit: one page
            job.TileOn = null;
            CADControl.LayoutTiles(job);
            Assert.Single(job.TileOn);
            job.MarkStyle = -1;
            using (Bitmap fit = CADControl.RenderPages(job, 20)[0])
            {
                // the line along the drawing's lower edge prints at the foot of the area, not clipped
                bool inked = false;
                for (int y = 200; y < 215; y++) inked |= fit.GetPixel(80, y).GetBrightness() < 0.5f;
                Assert.True(inked);
            }
            Assert.Null(cad.CreatePrintJob(KernelTestData.TempFile("missing.las")));
        }
    }
}
