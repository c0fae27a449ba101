/*
 * Covers symbol definitions and the path sort behind sorted symbols: AddSymDefSorted and
 * SortEntList chain entities from a start point in a chosen winding, taking a layer set, here
 * always layer 1, and ChainLinkEntitiesStartAtIndex0 links from the first entity.
 * ToolSymbolCreateSorted drives the same work from clicks and forms. Definition names match
 * regardless of case but keep the spelling they were given.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using lorrira;
using Xunit;
using static lorrira.Tests.KernelTestData;

namespace lorrira.Tests
{
    /// <summary>
    /// Symbol definitions, path sorting and the sorted-symbol tool, then the rules they rest on.
    /// </summary>
    public class KernelSymbolTests
    {
        private static HashSet<int> Layer1()
        {
            return new HashSet<int> { 1 };
        }

        [Fact]
        public void SortedSymbolFromASelection_PathFirstThenTheRest_UnusedRemoved()
        {
            DBase db = new DBase();
            EntList sel = Square();
            sel.Add(Circle(5, 5, 1));
            HashSet<int> layers = Layer1();
            bool sortOK;
            // The four square lines are sorted into a path from (0, 0) and come first, kind 1
            // each; the circle that is not part of the path follows.
            Assert.True(db.AddSymDefSorted("Panel", new Point2D(), new Point2D(0, 0), true, ref sel, false, ref layers, out sortOK));
            Assert.True(sortOK);
            EntList def;
            Assert.True(db.GetSymEntList(out def, "PANEL"));
            Assert.Equal(new[] { 1, 1, 1, 1, 3 }, def.Select(e => e.GetKind()).ToArray());
            // With clockwise true the first segment starts at x 0 and ends at y 10, so the path
            // first climbs the left side.
            Assert.Equal(0.0, def[0].GetFirstPoint().x);
            Assert.Equal(10.0, def[0].GetLastPoint().y);

            EntList hole = new EntList();
            hole.Add(Circle(0, 0, 1));
            db.AddSymDef("HOLE", new Point2D(), ref hole, false);
            Insert2D ins = new Insert2D();
            ins.SetName("PANEL");
            Entity e = ins;
            db.Add(ref e);
            // RemovedUnusedDefs drops HOLE, which no insert names, and keeps the definition the
            // PANEL insert refers to, still spelled "Panel".
            db.RemovedUnusedDefs();
            string name;
            Assert.True(db.FirstDefName(out name));
            Assert.Equal("Panel", name);
            Assert.False(db.NextDefName(out name));
        }

        [Fact]
        public void RenameSymbol_RenamesItsInserts_RefusesATakenName()
        {
            DBase db = new DBase();
            EntList el = new EntList();
            el.Add(Line(0, 0, 1, 0));
            db.AddSymDef("notch", new Point2D(), ref el, false);
            db.AddSymDef("HOLE", new Point2D(), ref el, false);
            Insert2D ins = new Insert2D();
            ins.SetName("Notch");
            Entity e = ins;
            db.Add(ref e);
            // Renaming to "hole" fails because HOLE exists in another case; a free name renames
            // the definition and the insert spelled "Notch" with it.
            Assert.False(db.RenameSymbolDef("notch", "hole"));
            Assert.True(db.RenameSymbolDef("notch", "Notch2"));
            Assert.Equal("Notch2", ins.GetName());
            Assert.True(db.m_SymDefs.HasDef("NOTCH2"));
            Assert.False(db.RenameSymbolDef("missing", "Other"));
        }

        [Fact]
        public void SortChainsTheOutlineFromTheStartPoint_InTheAskedWinding()
        {
            DBase db = new DBase();
            EntList list = Square();
            HashSet<int> layers = Layer1();
            EntList noSort, sorted = null;
            double dist;
            Point2D gap;
            foreach (bool clockwise in new[] { true, false })
            {
                // The same list is sorted once per winding; each result must start at (0, 0), have
                // the asked winding and join end to start within 1e-9.
                Assert.True(db.SortEntList(ref list, new Point2D(0, 0), clockwise, ref layers, false, out noSort, out sorted, out dist, out gap));
                List<Point2D> pts = sorted.SelectMany(e => new[] { e.GetFirstPoint() }).ToList();
                Assert.Equal(clockwise, GeomUtils.IsClockwise(pts));
                Assert.Equal(0.0, Math2D.Dist(sorted[0].GetFirstPoint(), new Point2D(0, 0)));
                for (int i = 1; i < 4; i++)
                {
                    Assert.True(Math2D.Dist(sorted[i - 1].GetLastPoint(), sorted[i].GetFirstPoint()) < 1e-9);
                }
            }
            // After the counterclockwise pass the path visits handles 1, 0, 3, 2, and the input
            // entities themselves were changed: list[0] now starts at x 10.
            Assert.Equal(new[] { 1, 0, 3, 2 }, sorted.Select(e => e.GetHandle()).ToArray());
            Assert.Equal(10.0, list[0].GetPoint(0).x);
        }

        [Fact]
        public void ChainLink_ReturnsTheLastLinkedIndex()
        {
            DBase db = new DBase();
            double dist;
            Point2D gap;
            EntList open = new EntList { Line(0, 0, 1, 0), Line(1, 0, 2, 0), Line(5, 0, 6, 0) };
            // Linking stops at the gap from (2, 0) to (5, 0): the result is the last linked index
            // 1 and dist is the gap 3.
            Assert.Equal(1, db.ChainLinkEntitiesStartAtIndex0(ref open, out dist, out gap));
            Assert.Equal(3.0, dist, 9);
            EntList one = new EntList { Line(0, 0, 1, 0) };
            Assert.Equal(0, db.ChainLinkEntitiesStartAtIndex0(ref one, out dist, out gap));
        }

        [Fact]
        public void FailedSort_KeepsEveryOtherEntityInTheDefinition()
        {
            DBase db = new DBase();
            EntList sel = new EntList { Circle(0, 0, 1), Circle(5, 0, 1) };
            HashSet<int> layers = Layer1();
            bool sortOK;
            db.AddSymDefSorted("TWO", new Point2D(), new Point2D(), true, ref sel, false, ref layers, out sortOK);
            // Two separate circles form no path, so sortOK is false, yet both stay in the
            // definition.
            Assert.False(sortOK);
            EntList def;
            db.GetSymEntList(out def, "TWO");
            Assert.Equal(2, def.Count);
        }

        [Fact]
        public void GapClosing_SnapsNearEndsTogether_OnlyWhenEnabled()
        {
            DBase db = new DBase();
            EntList list = Square();
            // Moving one end to (10, 0.2) opens a 0.2 gap that makes the sort fail while
            // m_EntitySortCloseGaps is off.
            list[0].SetLastPoint(new Point2D(10, 0.2));
            HashSet<int> layers = Layer1();
            EntList noSort, sorted;
            double dist;
            Point2D gap;
            Assert.False(db.SortEntList(ref list, new Point2D(0, 0), true, ref layers, false, out noSort, out sorted, out dist, out gap));
            db.m_EntitySortCloseGaps = true;
            Assert.True(db.SortEntList(ref list, new Point2D(0, 0), true, ref layers, false, out noSort, out sorted, out dist, out gap));
            // With gap closing on, both ends move to their midpoint, y 0.1 halfway between 0 and
            // 0.2.
            Assert.Equal(0.1, list[0].GetLastPoint().y, 9);
            Assert.Equal(0.1, list[1].GetLastPoint().y, 9);
        }

        [Fact]
        public void BreakEntities_SplicesANotchIntoTheLineItTouches()
        {
            DBase db = new DBase();
            EntList notch = new EntList { Line(0, 0, 0, 1) };
            db.AddSymDef("NOTCH", new Point2D(), ref notch, false);
            Insert2D ins = new Insert2D();
            ins.SetName("NOTCH");
            ins.SetPoint(0, new Point2D(4, 0));
            EntList list = Square();
            list.Add(ins);
            HashSet<int> layers = Layer1();
            EntList noSort, sorted;
            double dist;
            Point2D gap;
            // With the last flag true the insert at (4, 0) breaks the bottom line there: two
            // pieces with the insert between them make 6 entities, and nothing is left unsorted.
            Assert.True(db.SortEntList(ref list, new Point2D(0, 0), false, ref layers, true, out noSort, out sorted, out dist, out gap));
            Assert.Equal(6, sorted.Count);
            Assert.Equal(14, sorted[1].GetKind());
            Assert.Equal(4.0, sorted[0].GetLastPoint().x, 9);
            Assert.Empty(noSort);
        }

        [Fact]
        public void SortedSymbolTool_ReplacesTheSelectionWithAnInsert()
        {
            DBase db = Add(new DBase(), Square().ToArray());
            db.m_EntList.ForEach(s => s.SetSelected(true));
            ToolSymbolCreateSorted tool = new ToolSymbolCreateSorted();
            // SetData builds the definition and is expected to raise one form, answered OK.
            int boxes = Answering(() => tool.SetData(ref db, "PANEL", new Point2D(0, 0), true, new Point2D(10, 10), true, new int[0]), f => DialogResult.OK);
            Assert.Equal(1, boxes);
            Assert.True(tool.m_sortOK);
            Assert.Equal(2235, tool.GetID());
            EntList def;
            Assert.True(db.GetSymEntList(out def, "PANEL"));
            Assert.Equal(4, def.Count);
            // The four lines stay in the list erased and the insert is appended as the fifth
            // entity, reaching x 10 like the square.
            Assert.Equal(5, db.GetCount());
            Assert.True(db.m_EntList.Take(4).All(e => e.IsErased()));
            Assert.Equal(14, db.m_EntList[4].GetKind());
            Assert.Equal(10.0, db.m_EntList[4].GetBounds(ref db).Max().x, 9);
            db.Undo();
            Assert.False(db.m_EntList[0].IsErased());
        }

        [Fact]
        public void SortedSymbolTool_FromTheDialog_SortsTheOutline()
        {
            DBase db = Add(new DBase(), Square().ToArray());
            db.m_EntList.ForEach(s => s.SetSelected(true));
            ToolSymbolCreateSorted tool = new ToolSymbolCreateSorted();
            Answering(() => db.m_ToolMgr.StartTool(tool, ref db), f =>
            {
                // The first TextBox of the form takes the symbol name.
                f.Controls.OfType<TextBox>().First().Text = "OUTLINE";
                return DialogResult.OK;
            });
            // The tool then asks for the reference point and, after that click, for the sort start
            // point; the second click sorts and clears the selection.
            Assert.Equal("Symbol Create Sorted: Enter reference point >", tool.GetToolMessage());
            Answering(() => tool.OnLButtonDown(new Point2D(0, 0), ref db), f => DialogResult.OK);
            Assert.Equal("Symbol Create Sorted: Enter sort start point >", tool.GetToolMessage());
            tool.OnLButtonDown(new Point2D(0, 0), ref db);
            Assert.True(tool.m_sortOK);
            Assert.False(db.IsAnythingSelected());
        }

        [Fact]
        public void SortedSymbolTool_WithNothingSelected_EndsWithItsMessage()
        {
            DBase db = Add(new DBase(), Line(0, 0, 1, 0));
            ToolSymbolCreateSorted tool = new ToolSymbolCreateSorted();
            string message = null;
            int completed = 0;
            db.m_ToolMgr.Message += m => message = m;
            db.m_ToolMgr.ToolComplete += id => completed = id;
            // Starting with nothing selected reports the message, raises ToolComplete with the
            // tool's id 2235 and leaves no current tool, id 0.
            db.m_ToolMgr.StartTool(tool, ref db);
            Assert.Equal("No Objects are Selected", message);
            Assert.Equal(2235, completed);
            Assert.Equal(0, db.m_ToolMgr.GetCurrentToolId());
        }

        [Fact]
        public void AddSymDef_ExistingNameWithoutOverwrite_IsRefused()
        {
            DBase db = new DBase();
            EntList el = new EntList { Line(0, 0, 1, 0) };
            db.AddSymDef("A", new Point2D(), ref el, false);
            bool added = true;
            // "a" and "A" are the same name: without overwrite one form is raised and the call
            // returns false; with true the definition is replaced and the count stays 1.
            Assert.Equal(1, Answering(() => added = db.AddSymDef("a", new Point2D(), ref el, false), f => DialogResult.OK));
            Assert.False(added);
            Assert.True(db.AddSymDef("a", new Point2D(1, 1), ref el, true));
            Assert.Equal(1, db.m_SymDefs.GetDefCount());
        }
    }
}
