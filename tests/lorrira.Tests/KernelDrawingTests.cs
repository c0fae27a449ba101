/*
 * Exercises DBase through its public calls: clearing, adding and walking entities, layers,
 * picking, the view window, transforms with undo, hashing and print tiles. Picking and zoom tests
 * call View after filling the drawing and before any lookup.
 */
using System;
using System.Collections.Generic;
using lorrira;
using Xunit;
using static lorrira.Tests.KernelTestData;

namespace lorrira.Tests
{
    /// <summary>
    /// The drawing database: the kernel's main work with it (a new drawing, adding and walking,
    /// layers, picking, zoom and scroll, a move with its undo), then the rules they rest on.
    /// </summary>
    public class KernelDrawingTests
    {
        [Fact]
        public void NewDrawing_KeepsSettings_RemoveAllKeepsSymbols_ClearAllDropsThem()
        {
            DBase db = new DBase();
            Assert.Equal(49, db.m_Linetypes.Count);
            Assert.Equal(10, db.GetPixelSearchTolerance());
            db.SetDrawingName("Front");
            db.SetCurrentLayer(4);
            db.SetCurrentColor(5);
            Add(db, Line(0, 0, 1, 0), Circle(5, 5, 1));
            EntList def = new EntList();
            def.Add(Line(0, 0, 0, 1));
            Assert.True(db.AddSymDef("NOTCH", new Point2D(), ref def, false));

            // RemoveAll empties the entity list but keeps symbol definitions, drawing name,
            // current layer and colour; ClearAll then drops the definitions too.
            db.RemoveAll();
            Assert.Equal(0, db.GetCount());
            Assert.Equal(1, db.m_SymDefs.GetDefCount());
            Assert.Equal("Front", db.GetDrawingName());
            Assert.Equal(4, db.GetCurrentLayer());
            Assert.Equal(5, db.GetCurrentColor());
            db.ClearAll();
            Assert.Equal(0, db.m_SymDefs.GetDefCount());
        }

        [Fact]
        public void AddIterateAndPurge_KeepsOrder_DefinitionSectionFillsTheNamedSymbol()
        {
            DBase db = Add(new DBase(), Line(0, 0, 1, 0), Line(1, 0, 2, 0), Line(2, 0, 3, 0));
            // Erasing only flags the entity: it stays in m_EntList, FirstValid and NextValid pass
            // over it, and PurgeErased later removes it.
            db.m_EntList[1].SetErased(true);
            int valid = 0;
            Entity e;
            if (db.FirstValid(out e))
            {
                do { valid++; } while (db.NextValid(out e));
            }
            Assert.Equal(2, valid);
            db.PurgeErased();
            Assert.Equal(2, db.GetCount());
            Assert.Equal(2.0, db.m_EntList[1].GetPoint(0).x);

            // With m_EntitySection off, Add puts the circle into the definition named by
            // m_DefSectionName, creating it; GetCount then reports that definition's one entity
            // while m_EntList keeps its two lines, and "part" finds "PART".
            db.m_EntitySection = false;
            db.m_DefSectionName = "PART";
            Entity c = Circle(5, 5, 1);
            db.Add(ref c);
            Assert.Equal(1, db.GetCount());
            EntList part;
            Assert.True(db.GetSymEntList(out part, "part"));
            Assert.Equal(5.0, part.GetBase().x);
            Assert.Equal(2, db.m_EntList.Count);
        }

        [Fact]
        public void HiddenLayerLeavesTheBounds_LockedLayerIsReported()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0), Line(0, 0, 50, 50, 2));
            // The second line, given 2 as its last argument, sits on layer 2; hiding that layer
            // takes its (50, 50) end out of the bounds, leaving max x 10.
            db.m_LayerMgr.SetLayerState(2, false);
            db.m_LayerMgr.SetLocked(1, true);
            Assert.False(db.LayerOK(2));
            Assert.True(db.IsLayerLocked(1));
            Assert.Equal(10.0, db.ComputeBounds().Max().x);
        }

        [Fact]
        public void PickSelectsTheNearestEntity_AndTheSelectionWalks()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0), Line(0, 10, 10, 10));
            View(db);
            int fired = 0;
            db.m_ToolMgr.SelectObject += () => fired++;
            Entity e;
            // (5, 0.2) lies 0.2 from the first line and 9.8 from the second, so the first is
            // picked and selected, and the SelectObject handler runs once.
            Assert.True(db.FindAndSelectObject(new Point2D(5, 0.2), out e, 1));
            Assert.Same(db.m_EntList[0], e);
            Assert.Equal(1, fired);
            Entity s;
            Assert.True(db.FirstSelected(out s));
            Assert.Same(e, s);
            Assert.False(db.NextSelected(out s));
            Assert.False(db.FindAndSelectObject(new Point2D(5, 5), out e, 1));
            Assert.Null(e);
        }

        [Fact]
        public void ZoomAllShowsTheBounds_ScrollPansByPercent()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0), Line(0, 10, 10, 10));
            View(db);
            BRect2D w = db.m_Pipeline.GetWorldWindow();
            Assert.Equal(5.0, w.Center().x, 9);
            Assert.Equal(10.0, w.Height(), 9);
            Assert.Equal(20.0, w.Width(), 9);
            // Scroll moves by a percent of the window: 10 % of width 20 shifts centre x from 5 to
            // 7, and with false 10 % of height 10 shifts centre y from 5 to 4.
            db.Scroll(10, true);
            Assert.Equal(7.0, db.m_Pipeline.GetWorldWindow().Center().x, 9);
            db.Scroll(10, false);
            Assert.Equal(4.0, db.m_Pipeline.GetWorldWindow().Center().y, 9);
        }

        [Fact]
        public void MoveIsOneUndoStep_UndoRestoresTheOriginal_RedoTheMove()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0));
            Entity original = db.m_EntList[0];
            EntList sel = new EntList();
            sel.Add(original);
            Matrix M = new Matrix().Translate(0, 5);
            // With false as third argument the move erases the original and appends a transformed
            // clone, so one Undo flips both erase flags back and Redo flips them again.
            Assert.True(db.TransformSelectedMakeUndoable(ref sel, ref M, false, true));
            Entity moved = db.m_EntList[1];
            Assert.True(original.IsErased());
            Assert.False(moved.IsErased());
            Assert.Equal(5.0, moved.GetPoint(0).y);

            db.Undo();
            Assert.False(original.IsErased());
            Assert.True(moved.IsErased());
            db.Redo();
            Assert.True(original.IsErased());
            Assert.False(moved.IsErased());
        }

        [Fact]
        public void CopyAddsTransformedClones_LeavesOriginals()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0));
            EntList sel = new EntList();
            sel.Add(db.m_EntList[0]);
            Matrix M = new Matrix().Rotate(Math.PI / 2, new Point2D());
            // With true as third argument the original stays and the clone, rotated 90° about the
            // origin so (10, 0) goes to (0, 10), is appended and left selected.
            Assert.True(db.TransformSelectedMakeUndoable(ref sel, ref M, true, false));
            Assert.False(db.m_EntList[0].IsErased());
            Assert.Equal(10.0, db.m_EntList[1].GetPoint(1).y, 9);
            Assert.True(db.m_EntList[1].IsSelected());
            EntList none = new EntList();
            Assert.False(db.TransformSelectedMakeUndoable(ref none, ref M, true, false));
        }

        [Fact]
        public void DoubledInitUndoMakesOneStep_AndUndoBringsBackPurgedEntities()
        {
            DBase db = new DBase();
            db.InitUndo(DBase.OP_ADD);
            Entity first = Line(0, 0, 1, 0);
            db.AddNewUndo(ref first);
            db.InitUndo(DBase.OP_ERASE);
            db.MarkOriginalUndo(ref first);
            db.PurgeErased();
            Assert.Equal(0, db.GetCount());

            // The first Undo reverses the erase and puts the same purged instance back at index 0;
            // the second reverses the add, leaving it erased; Redo restores it.
            db.Undo();
            Assert.Same(first, db.m_EntList[0]);
            Assert.False(first.IsErased());
            db.Undo();
            Assert.True(first.IsErased());
            db.Redo();
            Assert.False(first.IsErased());
        }

        [Fact]
        public void DrawingHash_PendingChangeGivesZeroOnce_SelectionChangesTheHash()
        {
            DBase db = Add(new DBase(), Line(0, 0, 1, 0));
            // A pending modification flag makes the next hash 0; the call after that gives a real
            // value, which changes when an entity's selection state changes.
            db.m_DrawingModified = true;
            Assert.Equal(0, db.ComputeDrawingHash());
            int before = db.ComputeDrawingHash();
            db.m_EntList[0].SetSelected(true);
            Assert.NotEqual(before, db.ComputeDrawingHash());
        }

        [Fact]
        public void Pick_KindFilterAndLockedLayerAndSelectionFilter()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0), Circle(5, 1, 1, 2));
            View(db);
            Entity e;
            KindSet circles = new KindSet { 3 };
            // (5, 0.1) is 0.1 from both the line and the circle's lowest point (5, 0); the kind
            // set leaves only kind 3 to match.
            Assert.True(db.FindObject(circles, new Point2D(5, 0.1), out e));
            Assert.Equal(3, e.GetKind());

            // With the filter set to 3 and active, and later with layer 1 locked, the pick at (2,
            // 0) finds nothing.
            db.m_SelMgr.SetFilter(3, -1, -1, -1, -1);
            db.m_SelMgr.m_FilterActive = true;
            Assert.False(db.FindAndSelectObject(new Point2D(2, 0), out e, 1));
            db.m_SelMgr.ClearFilter();
            db.m_LayerMgr.SetLocked(1, true);
            Assert.False(db.FindAndSelectObject(new Point2D(2, 0), out e, 1));
            db.m_LayerMgr.SetLocked(1, false);
            // The last argument changes the outcome: 2 selects the line, and 3 still returns true
            // but leaves it unselected afterwards.
            Assert.True(db.FindAndSelectObject(new Point2D(2, 0), out e, 2));
            Assert.True(db.FindAndSelectObject(new Point2D(2, 0), out e, 3));
            Assert.False(e.IsSelected());
        }

        [Fact]
        public void FindClosestPoint_SnapsToAnEndpoint_EmptyDrawingFindsNothing()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0), Line(0, 10, 10, 10));
            View(db);
            Entity e;
            Point2D p;
            // (9.7, 0.2) snaps to the line's endpoint (10, 0), not to the nearest point on the
            // line.
            Assert.True(db.FindClosestPoint(new Point2D(9.7, 0.2), out e, out p, 0));
            Assert.Equal(10.0, p.x);
            Assert.Same(db.m_EntList[0], e);

            DBase empty = new DBase();
            // An empty drawing finds nothing, and the 5 passed as last argument is kept as the new
            // pixel search tolerance.
            Assert.False(empty.FindClosestPoint(new Point2D(1, 1), out e, out p, 5));
            Assert.Null(e);
            Assert.Equal(5, empty.GetPixelSearchTolerance());
        }

        [Fact]
        public void FindTwoObjects_NeedsBothWithinTolerance()
        {
            DBase db = Add(new DBase(), Line(0, 0, 10, 0), Line(5, -5, 5, 5), Line(0, 10, 10, 10));
            View(db);
            Entity e1, e2;
            // (5.1, 0.1) is 0.1 from both the horizontal and the vertical line, so two distinct
            // entities are found; at (1, 0.1) only one line is near.
            Assert.True(db.FindTwoObjects(new Point2D(5.1, 0.1), out e1, out e2));
            Assert.NotSame(e1, e2);
            Assert.False(db.FindTwoObjects(new Point2D(1, 0.1), out e1, out e2));
        }

        [Fact]
        public void PrintTiles_ClickSelectsTheTileUnderThePoint()
        {
            DBase db = new DBase();
            db.UpdateTile(0, 0, new BRect2D(new Point2D(0, 0), new Point2D(8, 10)), false);
            db.UpdateTile(0, 1, new BRect2D(new Point2D(8, 0), new Point2D(16, 10)), false);
            Assert.Equal(1, db.FindTileIndexByRowCol(0, 1));
            // (9, 5) lies in the second tile, x 8 to 16, which becomes selected; (20, 5) is
            // outside both tiles.
            Assert.True(db.OnTileClick(new Point2D(9, 5), true));
            Assert.True(db.m_TileMgr.m_Tiles[1].m_Selected);
            Assert.False(db.OnTileClick(new Point2D(20, 5), true));
            Assert.True(db.HightlightThisTile(0, 0));
            db.ResetTiles();
            Assert.Equal(-1, db.FindTileIndexByRowCol(0, 0));
        }
    }
}
