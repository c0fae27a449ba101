/*
 * Keeps one drawing's state in a single object: the main entity list, symbol definitions, layers,
 * undo history, view pipeline, tiles and settings. Iteration, counting and handle lookup go
 * through GetEntList. While m_EntitySection is false, that returns the definition named by
 * m_DefSectionName, so Add and the cursor methods follow whichever section is active. Picking
 * scans entities from last to first and converts the best world distance to pixels through the
 * pipeline before testing it against the pixel tolerance. Sorting clones lines and arcs into a
 * chain from a start point, can close small gaps and retry, enforces winding, and can splice notch
 * inserts into the chain before the result is stored as a symbol definition.
 */
using System;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Drawing;


namespace lorrira
{
	/// <summary>
	/// Every field is public, so other classes can read and change the lists and managers directly
	/// as well as through these methods.
	/// </summary>
	public class DBase
	{
		/// <summary>
		/// Builds an empty drawing with fresh managers and the built-in linetype table.
		/// </summary>
		public DBase()
		{
			Init();
		}

		/// <summary>
		/// Init runs first because it would otherwise overwrite both fields. The fresh layer
		/// manager it creates is then replaced by one built from the given layer data.
		/// </summary>
		public DBase(LayerMgr assignThisLayerMgrData, bool LayerDisplayInSymDefs)
		{
			Init();
			m_LayerMgr = new LayerMgr(assignThisLayerMgrData);
			m_LayerDisplayInSymDefs = LayerDisplayInSymDefs;
		}

		/// <summary>
		/// Throws away the cached back-buffer bitmap so the next paint has to rebuild it. Disposing
		/// before dropping the reference releases the bitmap's resources now instead of at
		/// collection.
		/// </summary>
		public void DrawingModified()
		{

			if (m_BackBuffer != null && m_BackBuffer.m_Bitmap != null)
			{
				m_BackBuffer.m_Bitmap.Dispose();
			}
			m_BackBuffer = null;
		}

		/// <summary>
		/// Collects into usedDefs the definition names referenced by non-erased entities of the
		/// main list. Each entity reports its own references. The main list is read directly, so
		/// the active section does not matter.
		/// </summary>
		private void ComputeUsedDefs(ref HashSet<string> usedDefs)
		{
			// A local copy is needed because 'this' cannot be passed by ref inside a class; the
			// same pattern recurs throughout.
			DBase db = this;
			int n = m_EntList.GetCount();
			int i;
			for (i = 0; i < n; i++)
			{
				Entity e = m_EntList.Get(i);
				if (!e.IsErased())
				{
					e.ComputeUsedDefs(ref db, ref usedDefs);
				}
			}
		}

		/// <summary>
		/// Deletes every symbol definition that no live entity in the main list names. All names
		/// are read out by index before any removal, so removing definitions in the second loop
		/// cannot shift the positions the names were read from.
		/// </summary>
		public void RemovedUnusedDefs()
		{
			HashSet<string> usedDefs = new HashSet<string>();
			ComputeUsedDefs(ref usedDefs);
			StringArray defNames = new StringArray();
			int defCount = m_SymDefs.GetDefCount();
			for (int i = 0; i < defCount; i++)
			{
				string name;
				if (m_SymDefs.GetDefName(i, out name))
				{
					defNames.Add(name);
				}
			}
			for (int i = 0; i < defCount; i++)
			{
				string name = defNames[i];
				if (!usedDefs.Contains(name))
				{
					m_SymDefs.RemoveDef(name);
				}
			}
		}

		/// <summary>
		/// Negative marker values, kept apart from the non-negative OP_ codes below.
		/// </summary>
		public const int UNDO_MARK = -1;
		public const int PURGE_MARK = -2;    // used during Purge by Undo and file loader

		/// <summary>
		/// Operation codes handed to the undo manager. TransformSelectedMakeUndoable uses OP_ADD
		/// for copies and OP_MODIFY for in-place changes.
		/// </summary>
		public const int OP_ADD = 0;
		public const int OP_ERASE = 1;
		public const int OP_MODIFY = 2;

		public const int OP_ADD_DEFINITION = 3;
		public const int OP_ADD_DEFINITION_MODIFY_OBJECT = 4;

		/// <summary>
		/// Kind numbers compared with GetKind(). Lines and arcs are the only kinds the sort, gap
		/// and notch code chain or break, and inserts are the only kind RenameSymbolDef repoints.
		/// </summary>
		private const int KIND_LINE2D = 1;
		private const int KIND_ARC2D = 8;
		private const int KIND_INSERT2D = 14;

		/// <summary>
		/// Modes for FindAndSelectObject. SELECT_TOGGLE and SELECT_REMOVE both flip the entity's
		/// current selection state.
		/// </summary>
		private const int SELECT_UNSELECT = 0;
		private const int SELECT_SELECT = 1;
		private const int SELECT_TOGGLE = 2;
		private const int SELECT_REMOVE = 3;

		/// <summary>
		/// Renames a definition and repoints the inserts that use it. oldName is upper-cased, and
		/// insert names are upper-cased before comparison, so their case does not matter. newName
		/// is stored exactly as given. Only the active list from GetEntList is scanned for inserts.
		/// </summary>
		public bool RenameSymbolDef(string oldName, string newName)
		{
			oldName = oldName.ToUpper();
			// Checked before anything changes, so a name clash leaves both the definition and the
			// inserts as they were.
			if (m_SymDefs.HasDef(newName)) return false;
			if (m_SymDefs.HasDef(oldName))
			{
				int oldDef = m_SymDefs.GetDefIndex(oldName);
				m_SymDefs.SetDefName(oldDef, newName);

				EntList entities = GetEntList();
				int entCount = entities.GetCount();
				for (int ei = 0; ei < entCount; ei++)
				{
					Entity ce = entities[ei];
					if (ce.GetKind() == KIND_INSERT2D)
					{
						Insert2D ins = (Insert2D)ce;
						string defname = ins.GetName();
						defname = defname.ToUpper();
						if (oldName.Equals(defname))
						{
							ins.SetName(newName);
						}
					}
				}
				return true;
			}
			return false;
		}

		/// <summary>
		/// Sets every field to its starting value; both constructors call it. A new drawing starts
		/// in the entity section with no definition section named and fill display on.
		/// </summary>
		private void Init()
		{
			m_ReprintString = "";
			m_brView = new BRect2D();
			m_EntList = new EntList();
			m_SymDefs = new SymDefs();
			m_UndoMgr = new UndoMgr();
			m_LayerMgr = new LayerMgr();
			m_PenMgr = new PenMgr();
			m_Vars = new Settings();
			m_Sys = new SystemSettings();
			m_ToolMgr = new ToolMgr();
			m_Pipeline = new Pipeline();
			m_BackBuffer = null;

			m_SelMgr = new SelMgr();
			m_EntitySection = true;
			m_DefSectionName = "";
			m_CurrentDefIndex = 0;

			m_CAD = null;
			m_LayerDisplayInSymDefs = false; // don't switch layers when entering/leaving symdefs
			m_RefPointOnlyForTextBoundsCompute = false;

			m_fillDisplay = true;

			m_PrintMode = false;
			m_UsePrintPreviewLockedExtents = false;
			m_PrintPreviewLockedExtents = new BRect2D();

			m_TileMgr = new TileMgr();

			// Built-in linetypes. Each is made from a name, a text pattern and a run of numbers
			// passed to LinetypeDef. The order of these Adds fixes each entry's index in
			// m_Linetypes.
			m_Linetypes = new LinetypeDefArray();
			m_Linetypes.Add(new LinetypeDef("TYPE___1", "_________ _________ _________", 0.87, -0.13));
			m_Linetypes.Add(new LinetypeDef("TYPE___2", "_______    _______    _______", 0.65, -0.35));
			m_Linetypes.Add(new LinetypeDef("TYPE___3", "_____     _____     _____     ", 0.5, -0.5));
			m_Linetypes.Add(new LinetypeDef("TYPE___4", "____       ____       ____    ", 0.35, -0.65));
			m_Linetypes.Add(new LinetypeDef("DASHDOT", "______  .  ______  .  ______", 0.6, -0.2, 0, -0.2));
			m_Linetypes.Add(new LinetypeDef("TYPE___6", "______  _  ______  _  ______", 0.6, -0.15, 0.1, -0.15));
			m_Linetypes.Add(new LinetypeDef("DIVIDE", "______ . . ______ . . ______", 0.6, -0.133, 0, -0.134, 0, -0.133));
			m_Linetypes.Add(new LinetypeDef("TYPE___8", "______ _ _ ______ _ _ ______", 0.6, -0.08, 0.08, -0.08, 0.08, -0.08));
			m_Linetypes.Add(new LinetypeDef("DOT", ". . . . . . . . . . . . . . .", 0, -0.1));
			m_Linetypes.Add(new LinetypeDef("DASHED", "__ __ __ __ __ __ __ __ __ __ __", 0.24, -0.08));
			m_Linetypes.Add(new LinetypeDef("HIDDEN", "__ __ __ __ __ __ __ __ __ __ __ __", 0.115, -0.05));
			m_Linetypes.Add(new LinetypeDef("CENTER", "_ __________ _ __________ _ __________", 0.115, -0.07, 1.01, -0.07));
			m_Linetypes.Add(new LinetypeDef("PHANTOM", "__________ _ _ __________ _ _ __________", 0.99, -0.05, 0.115, -0.05, 0.115, -0.05));
			m_Linetypes.Add(new LinetypeDef("BORDER", "______  ______  .  ______  ______  .  ", 0.6, -0.2, 0.6, -0.2, 0, -0.2));
			m_Linetypes.Add(new LinetypeDef("COLD___W", "_________ _ _________ _ _________", 0.85, -0.05, 0.05, -0.05));
			m_Linetypes.Add(new LinetypeDef("HOT____W", "________ _ _ ________ _ _ ________", 0.75, -0.05, 0.05, -0.05, 0.05, -0.05));
			m_Linetypes.Add(new LinetypeDef("RETURN_W", "______ _ _ _ ______ _ _ _ ______", 0.65, -0.05, 0.05, -0.05, 0.05, -0.05, 0.05, -0.05));
			m_Linetypes.Add(new LinetypeDef("VENT____", "__ __ __ __ __ __ __ __ __ __ __", 0.125, -0.08));
			m_Linetypes.Add(new LinetypeDef("PL____X1", "_________ __ __ _________ __ __ ", 1, -0.08, 0.13, -0.08, 0.13, -0.08));
			m_Linetypes.Add(new LinetypeDef("PL____X2", "____________________ __ __ ", 2, -0.08, 0.13, -0.08, 0.13, -0.08));
			m_Linetypes.Add(new LinetypeDef("PL____X3", "______________________________ __ __", 3, -0.08, 0.13, -0.08, 0.13, -0.08));
			m_Linetypes.Add(new LinetypeDef("CL____X1", "_ ____________ _ ____________", 0.05, -0.05, 1.18, -0.05));
			m_Linetypes.Add(new LinetypeDef("CL____X2", "_ _______________________ _", 0.05, -0.05, 2.35, -0.05));
			m_Linetypes.Add(new LinetypeDef("CL____X3", "_ ________________________________________ _", 0.05, -0.05, 4.70, -0.05));
			m_Linetypes.Add(new LinetypeDef("FL____X1", "___ _ _ _ ___ _ _ _ ___ _ _ _ ___ _ _ _ ___", 0.30, -0.05, 0.05, -0.05, 0.05, -0.05, 0.05, -0.05));
			m_Linetypes.Add(new LinetypeDef("FL____X2", "______ _ _ _ ______ _ _ _ ______ _ _ _ ______", 0.60, -0.05, 0.05, -0.05, 0.05, -0.05, 0.05, -0.05));
			m_Linetypes.Add(new LinetypeDef("FL____X3", "____________ _ _ _ ____________ _ _ _ ____________", 1.20, -0.05, 0.05, -0.05, 0.05, -0.05, 0.05, -0.05));
			m_Linetypes.Add(new LinetypeDef("PAVED_RD", "____________ ____________ ____________ ____________", 1.22, -0.08));
			m_Linetypes.Add(new LinetypeDef("GRAVELRD", "_______ _______ _______ _______", 0.72, -0.08));
			m_Linetypes.Add(new LinetypeDef("DIRT__RD", "____ ____ ____ ____ ____ ____ ____ ____ ____ ____", 0.42, -0.08));
			m_Linetypes.Add(new LinetypeDef("TIE_LINE", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", 0.05, -0.03));
			m_Linetypes.Add(new LinetypeDef("DITS__X1", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", 0.01, -0.03));
			m_Linetypes.Add(new LinetypeDef("DITS__X2", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", 0.01, -0.05));
			m_Linetypes.Add(new LinetypeDef("DITS__X3", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("DOTS__X1", ".....................................................", 0, -0.05));
			m_Linetypes.Add(new LinetypeDef("DOTS__X2", ".....................................................", 0, -0.08));
			m_Linetypes.Add(new LinetypeDef("DOTS__X3", ".....................................................", 0, -0.13));
			m_Linetypes.Add(new LinetypeDef("WATER_X1", "___ . ___ . ___ . ___ . ___ . ___ . ___ . ___ . ___ . ___", 0.30, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("WATER_X2", "______ . ______ . ______ . ______ . ______ . ______ . ______", 0.60, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("WATER_X3", "____________ . ____________ . ____________ . ____________", 1.20, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("GAS___X1", "___ .. ___ .. ___ .. ___ .. ___ .. ___ .. ___ .. ___", 0.30, -0.08, 0.01, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("GAS___X2", "______ .. ______ .. ______ .. ______ .. ______ .. ______", 0.60, -0.08, 0.01, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("GAS___X3", "____________ .. ____________ .. ____________ .. ____________", 1.20, -0.08, 0.01, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("SAN___X1", "___ ... ___ ... ___ ... ___ ... ___ ... ___ ... ___ ...", 0.30, -0.08, 0.01, -0.08, 0.01, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("SAN___X2", "______ ... ______ ... ______ ... ______ ... ______ ...", 0.60, -0.08, 0.01, -0.08, 0.01, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("SAN___X3", "____________ ... ____________ ... ____________", 1.20, -0.08, 0.01, -0.08, 0.01, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("BORDR_X1", "___ ___ . ___ ___ . ___ ___ . ___ ___ . ___ ___ . ___ ___", 0.30, -0.08, 0.30, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("BORDR_X2", "______ ______ . ______ ______ . ______ ______ . ______ ______ . ___ ___", 0.60, -0.08, 0.60, -0.08, 0.01, -0.08));
			m_Linetypes.Add(new LinetypeDef("BORDR_X3", "____________ ____________ . ____________ ____________ . ____________ ____________", 1.20, -0.08, 1.20, -0.08, 0.01, -0.08));
		}
		/// <summary>
		/// Pick radius in screen pixels. FindObject and FindTwoObjects compare against it, and
		/// FindClosestPoint overwrites it with any nonzero tolerance it is given.
		/// </summary>
		private int m_PixelSearchTolerance = 10;
		public double m_EntitySortEpsilon = 0.01;		// closed circuit epsilon so we can see what is closed.
														// after that, the gapEpsilon kicks in
		public double m_EntitySortGapClosureTol = 0.25;

		/// <summary>
		/// Maps a device rectangle onto the current world window. The device rectangle comes as an
		/// upper-left corner plus size, so the lower-left y is found by adding the height. For
		/// example, corner (0,0) with size 800x600 gives device LL (0,600) and UR (800,0), while
		/// the world corners stay as they were.
		/// </summary>
		public void SetPipeline(Point2D DeviceUpperLeft, double DeviceSizeWidth, double DeviceSizeHeight)
		{
			Point2D dll = new Point2D();
			dll.x = DeviceUpperLeft.x;
			dll.y = DeviceUpperLeft.y + DeviceSizeHeight;   // y == 0 is at bottom
			Point2D dur = new Point2D();
			dur.x = dll.x + DeviceSizeWidth;
			dur.y = DeviceUpperLeft.y;

			Point2D wll = m_Pipeline.GetWorldLL();
			Point2D wur = m_Pipeline.GetWorldUR();
			m_Pipeline.SetWorld2D(dll, dur, wll, wur);
		}

		/// <summary>
		/// Cheap fingerprint of the visible drawing, used to notice change between calls. A pending
		/// m_DrawingModified forces one 0 result and clears the flag. Otherwise each valid entity
		/// on a passing layer adds or subtracts its GetHashCode value, doubled if selected, with
		/// the sign alternating by index. For example, values 5 at index 0 and 3 at index 1 give 2,
		/// or 7 if the first is selected. The sum is kept in a double so it cannot overflow before
		/// the final cast.
		/// </summary>
		public int ComputeDrawingHash()
		{
			if (m_DrawingModified)
			{
				m_DrawingModified = false;
				return 0;
			}
			LayerMgr layerMgr = m_LayerMgr;
			double checker = 0;
			int entityCount = m_EntList.Count;
			int i;

			for (i = 0; i < entityCount; i++)
			{
				Entity e = m_EntList[i];
				if (e.IsValid())
				{
					if (layerMgr.GetLayerState(e.GetLayer()))
					{
						int handle;

						handle = e.GetHashCode();
						if (e.IsSelected())
						{
							handle *= 2;
						}

						// Alternating signs make the result depend on order, so swapping two
						// entities with different values changes it.
						if ((i & 1) == 0)
						{
							checker += handle;
						}
						else
						{
							checker -= handle;
						}
					}
				}
			}
			return (int)checker;
		}

		public int GetPixelSearchTolerance()
		{
			return m_PixelSearchTolerance;
		}

		public int GetEntityCount()
		{
			return GetEntList().GetCount();
		}

		/// <summary>
		/// Empties the main list and the undo history and clears the purge flag. Symbol definitions
		/// stay, unlike in ClearAll.
		/// </summary>
		public void RemoveAll()
		{
			m_EntList.Clear();
			m_UndoMgr.Init();
			SetPurge(false);
		}

		public void SetDrawingName(string Name)
		{
			m_Vars.m_DrawingName = Name;
		}

		public string GetDrawingName()
		{
			return m_Vars.m_DrawingName;
		}

		/// <summary>
		/// The current color and layer are stored in m_Vars, not in this class.
		/// </summary>
		public int GetCurrentColor()
		{
			return m_Vars.m_Color;
		}

		public void SetCurrentColor(int color)
		{
			m_Vars.m_Color = color;
		}

		public int GetCurrentLayer()
		{
			return m_Vars.m_Layer;
		}

		public void SetCurrentLayer(int layer)
		{
			m_Vars.m_Layer = layer;
		}

		/// <summary>
		/// Hands the entity to the layer manager, then appends it to the main list. While a
		/// definition section is being loaded, it goes instead to the definition named
		/// m_DefSectionName, which is created on first use with the entity's first point as base
		/// point. Outside the entity section with no name set, the entity reaches only the layer
		/// manager.
		/// </summary>
		public void Add(ref Entity e)
		{
			m_LayerMgr.Add(e);

			if (m_EntitySection)
			{
				m_EntList.Add(ref e);
			}
			else
			{
				if (!String.IsNullOrEmpty(m_DefSectionName))
				{
					EntList el = null;
					// Find reports whether the definition exists; NewDef runs only on a miss, so
					// each section name is created once.
					if (!m_SymDefs.Find(out el, m_DefSectionName))
					{
						m_SymDefs.NewDef(m_DefSectionName, e.GetPoint(0));
					}
					// Looked up again because the definition may have just been created.
					if (m_SymDefs.GetDef(out el, m_DefSectionName) && el != null)
					{
						el.Add(e);
					}
				}
			}
		}

		/// <summary>
		/// Returns the layer manager's state flag for the layer. Bounds, hashing and picking skip
		/// entities whose layer returns false.
		/// </summary>
		public bool LayerOK(int layer)
		{
			return m_LayerMgr.GetLayerState(layer);
		}

		public bool IsLayerLocked(int layer)
		{
			return m_LayerMgr.GetLocked(layer);
		}

		/// <summary>
		/// Chooses the list that the cursor methods and counts work on. That is the main list in
		/// the entity section, otherwise the current definition's list, falling back to the main
		/// list when that definition does not exist.
		/// </summary>
		EntList GetEntList()
		{
			EntList l = null;
			if (m_EntitySection)
			{
				return m_EntList;
			}
			else if (GetSymEntList(out l, m_DefSectionName))
			{
				return l;
			}
			else
			{
				return m_EntList;
			}
		}

		public bool GetEntityByHandle(out Entity e, int Handle)
		{
			return GetEntList().Get(out e, Handle);
		}

		// Iteration etc

		public bool First(out Entity e)
		{
			return GetEntList().First(out e);
		}

		public int GetCurrentIndex()
		{
			return GetEntList().GetCurrentIndex();
		}

		public void SetCurrentIndex(int Index)
		{
			GetEntList().SetCurrentIndex(Index);
		}

		public bool Next(out Entity e)
		{
			return GetEntList().Next(out e);
		}

		/// <summary>
		/// Moves the active list's cursor to its first entity. If that one is erased, NextValid
		/// carries the scan on from there.
		/// </summary>
		public bool FirstValid(out Entity e)
		{
			if (GetEntList().First(out e))
			{
				if (e.IsErased() == false)
				{
					return true;
				}
				return NextValid(out e);
			}
			return false;
		}

		public bool IsAnythingSelected()
		{
			Entity e = null;
			return FirstSelected(out e);
		}

		/// <summary>
		/// Starts from the main list's first entity and continues with NextSelected, which advances
		/// through Next on the active list.
		/// </summary>
		public bool FirstSelected(out Entity e)
		{
			if (m_EntList.First(out e))
			{
				if (e.IsErased() == false && (e.IsSelected() == true))
				{
					return true;
				}
				return NextSelected(out e);
			}
			return false;
		}

		public bool Last(out Entity e)
		{
			return GetEntList().Last(out e);
		}

		/// <summary>
		/// Mirror of FirstValid: starts at the last entity and walks back with PrevValid past
		/// erased ones.
		/// </summary>
		public bool LastValid(out Entity e)
		{
			if (GetEntList().Last(out e))
			{
				if (e.IsErased() == false)
				{
					return true;
				}
				return PrevValid(out e);
			}
			return false;
		}

		/// <summary>
		/// Advances with Next until a non-erased entity turns up. Returns false once Next reports
		/// the end.
		/// </summary>
		public bool NextValid(out Entity e)
		{
			if (Next(out e))
			{
				do
				{
					if (e.IsErased() == false)
					{
						return true;
					}
				} while (Next(out e));
			}
			return false;
		}

		/// <summary>
		/// Like NextValid, but also skips entities that are not selected.
		/// </summary>
		public bool NextSelected(out Entity e)
		{
			if (Next(out e))
			{
				do
				{
					if (e.IsErased() == false && (e.IsSelected() == true))
					{
						return true;
					}
				} while (Next(out e));
			}
			return false;
		}

		public bool Prev(out Entity e)
		{
			return GetEntList().Prev(out e);
		}

		/// <summary>
		/// Steps backwards with Prev, skipping erased entities, until Prev reports the start.
		/// </summary>
		public bool PrevValid(out Entity e)
		{
			if (Prev(out e))
			{
				do
				{
					if (e.IsErased() == false)
					{
						return true;
					}
				} while (Prev(out e));
			}
			return false;
		}

		/// <summary>
		/// Definition name iteration keeps its position in m_CurrentDefIndex, so FirstDefName must
		/// run before NextDefName. A false return is whatever GetDefName reports for that index.
		/// </summary>
		public bool FirstDefName(out string Name)
		{
			m_CurrentDefIndex = 0;
			return m_SymDefs.GetDefName(m_CurrentDefIndex, out Name);
		}

		public bool NextDefName(out string Name)
		{
			m_CurrentDefIndex++;
			return m_SymDefs.GetDefName(m_CurrentDefIndex, out Name);
		}

		/// <summary>
		/// Gives -1 when the main list is empty.
		/// </summary>
		public int EndOfDrawing()
		{
			return m_EntList.Count - 1; // zero based, last within range
		}

		/// <summary>
		/// Merges the bounds of non-erased entities on passing layers in the active list. With
		/// nothing visible, the result is a freshly constructed BRect2D.
		/// </summary>
		public BRect2D ComputeBounds()
		{
			DBase db = this;
			BRect2D R = new BRect2D();
			Entity e = null;
			if (FirstValid(out e))
			{
				do
				{
					if (LayerOK(e.GetLayer()))
					{
						BRect2D eR = e.GetBounds(ref db);
						R = R + eR;
					}
				} while (NextValid(out e));
			}
			return R;
		}

		/// <summary>
		/// Creates a symbol definition from clones of List's entities, made with a newly
		/// constructed Matrix, so List itself is not changed. An existing name is removed first
		/// when Overwrite is set. Otherwise the user sees a message box and false is returned with
		/// nothing changed.
		/// </summary>
		public bool AddSymDef(string Name, Point2D basePoint, ref EntList List, bool Overwrite)
		{
			if (m_SymDefs.HasDef(Name))
			{
				if (Overwrite)
				{
					m_SymDefs.RemoveDef(Name);
				}
				else
				{
					MessageBox.Show(String.Format("{0} already exists", Name));
					return false;
				}
			}

			m_SymDefs.NewDef(Name, basePoint);
			EntList l;
			m_SymDefs.Find(out l, Name);

			Matrix M = new Matrix();
			int i;
			for (i = 0; i < List.Count; i++)
			{
				Entity e = List[i].Clone(M);
				l.Add(ref e);
			}
			return true;
		}

		/// <summary>
		/// Greedy chain builder. For each position i, it asks GeomUtils for the entity nearest
		/// entity i and, when that is within m_EntitySortEpsilon, swaps it into slot i+1. It
		/// returns the last slot filled, so a full chain of n entities returns n-1. It stops at the
		/// first gap with closestDist and returnMinPoint as FindClosestEntity reported them. For
		/// example, 4 entities with a gap after the second return 1. A list of zero or one entity
		/// returns 0 and leaves closestDist at 1e36.
		/// </summary>
		public int ChainLinkEntitiesStartAtIndex0(ref EntList Objs, out double closestDist, out Point2D returnMinPoint)
		{
			closestDist = 1e36;
			returnMinPoint = new Point2D();
			int lastGoodIndex = 0;
			int objCount = Objs.GetCount();

			for (int i = 0; i < (objCount - 1); i++)
			{
				closestDist = 1e36;     // reset the closest distance comparison
				int j = GeomUtils.FindClosestEntity(i, ref Objs, m_EntitySortEpsilon, out closestDist, out returnMinPoint);
				if (closestDist < m_EntitySortEpsilon)
				{
					// swap the entity at i+1 with the one at j
					Entity tempEntity = Objs[i + 1];
					Entity foundEntity = Objs[j];

					Objs[i + 1] = foundEntity;
					Objs[j] = tempEntity;
					lastGoodIndex = i + 1;
				}
				else
				{
					return lastGoodIndex;
				}
			}
			return lastGoodIndex;
		}

		/// <summary>
		/// Splits clones of list into lines and arcs (sortList) and everything else (noSortList).
		/// It moves the line or arc with an endpoint nearest sortStartPoint to index 0, then chains
		/// the rest. Returns true only when every line or arc joins the chain.
		/// </summary>
		bool SortEntListNoClockwiseCheck(ref EntList list, double epsilon, Point2D sortStartPoint,
										 out EntList noSortList, out EntList sortList)
		{
			bool sortIsGood = false;
			double firstEntityDist = double.MaxValue;
			Point2D closestPoint = new Point2D();

			noSortList = new EntList();
			sortList = new EntList();

			// If an arc and a polygon and open circuit have the same start/stop points they will
			// be the smallest dist and none of them will be first  (arc is 8)
			// create non-breakable Lists, breakable list
			Matrix m = new Matrix();
			for (int i = 0; i < list.Count; i++)
			{
				Entity est = list[i].Clone(m);
				int kind = est.GetKind();
				if (kind == KIND_LINE2D || kind == KIND_ARC2D)
				{
					sortList.Add(ref est);
				}
				else
				{
					noSortList.Add(ref est);
				}
			}

			// put the first one closest to the start point in index 0
			if (sortList.Count > 0)
			{
				firstEntityDist = double.MaxValue;
				int foundSortStartPointIndex = -1;
				for (int i = 0; i < sortList.Count; i++)
				{
					Entity e = sortList[i];
					Point2D endpointFirst = e.GetFirstPoint();
					Point2D endpointLast = e.GetLastPoint();
					double dFirst = Math2D.Dist(endpointFirst, sortStartPoint);
					double dLast = Math2D.Dist(endpointLast, sortStartPoint);
					// A candidate that beats the best distance so far is reversed when its last
					// point is the nearer end, so the chosen entity begins at its end nearest
					// sortStartPoint.
					if (dFirst < firstEntityDist || dLast < firstEntityDist)
					{
						foundSortStartPointIndex = i;
						if (dLast < dFirst)
						{
							e.ReversePoints();
							firstEntityDist = dLast;
						}
						else
						{
							firstEntityDist = dFirst;
						}
					}
				}

				// swap with entity at index 0
				if (foundSortStartPointIndex != 0)
				{
					Entity temp = sortList[0];
					sortList[0] = sortList[foundSortStartPointIndex];
					sortList[foundSortStartPointIndex] = temp;
				}

				// check interconnection and put the rest in order
				Entity startForCwCheck = sortList[foundSortStartPointIndex];
				Point2D startEp1 = startForCwCheck.GetFirstPoint();
				Point2D startEp2 = startForCwCheck.GetLastPoint();
				double startEp1dist = Math2D.Dist(startEp1, sortStartPoint);
				double startEp2dist = Math2D.Dist(startEp2, sortStartPoint);

				// A full chain fills every slot, so the last filled index equals Count-1.
				if (ChainLinkEntitiesStartAtIndex0(ref sortList,
												   out firstEntityDist,
												   out closestPoint)
													== (sortList.Count - 1))
				{
					sortIsGood = true;
				}
			}
			return sortIsGood;
		}
		/// <summary>
		/// Works like SortEntListNoClockwiseCheck, but only lines and arcs on layers in the set are
		/// chained; all other clones go to noSortList. Once the chain is complete, its winding is
		/// made to match clockwise. On a gap, closestDist and closestMinPoint describe it so that
		/// SortEntList can try CloseGap.
		/// </summary>
		bool SortEntListCore(ref EntList list, Point2D sortStartPoint, bool clockwise,
							 ref HashSet<int> layers,
							 out EntList noSortList, out EntList sortList,
							 out double closestDist, out Point2D closestMinPoint)
		{

			bool sortIsGood = false;
			DBase db = this;
			closestDist = double.MaxValue;
			closestMinPoint = new Point2D();

			noSortList = new EntList();
			sortList = new EntList();
			EntList initialList = new EntList();

			// If an arc and a polygon and open circuit have the same start/stop points they will
			// be the smallest dist and none of them will be first  (arc is 8)
			// create non-breakable Lists, breakable list
			Matrix m = new Matrix();
			for (int i = 0; i < list.Count; i++)
			{
				Entity est = list[i].Clone(m);
				int layer = est.GetLayer();
				int kind = est.GetKind();
				// Each clone's handle becomes its position in the input list.
				est.SetHandle(i);
				if (layers.Contains(layer))
				{
					if (kind == KIND_LINE2D || kind == KIND_ARC2D)
					{
						sortList.Add(ref est);
					}
					else
					{
						noSortList.Add(ref est);
					}
				}
				else
				{
					noSortList.Add(ref est);
				}
			}

			// put the first one closest to the start point in index 0
			if (sortList.Count > 0)
			{
				closestDist = double.MaxValue;
				int foundSortStartPointIndex = -1;
				for (int i = 0; i < sortList.Count; i++)
				{
					Entity e = sortList[i];
					Point2D endpointFirst = e.GetFirstPoint();
					Point2D endpointLast = e.GetLastPoint();
					double dFirst = Math2D.Dist(endpointFirst, sortStartPoint);
					double dLast = Math2D.Dist(endpointLast, sortStartPoint);
					if (dFirst < closestDist || dLast < closestDist)
					{
						foundSortStartPointIndex = i;
						if (dLast < dFirst)
						{
							e.ReversePoints();
							closestDist = dLast;
						}
						else
						{
							closestDist = dFirst;
						}
					}
				}

				// swap with entity at index 0
				if (foundSortStartPointIndex != 0)
				{
					Entity temp = sortList[0];
					sortList[0] = sortList[foundSortStartPointIndex];
					sortList[foundSortStartPointIndex] = temp;
				}

				// check interconnection and put the rest in order
				Entity startForCwCheck = sortList[foundSortStartPointIndex];
				Point2D startEp1 = startForCwCheck.GetFirstPoint();
				Point2D startEp2 = startForCwCheck.GetLastPoint();
				double startEp1dist = Math2D.Dist(startEp1, sortStartPoint);
				double startEp2dist = Math2D.Dist(startEp2, sortStartPoint);

				if (ChainLinkEntitiesStartAtIndex0(ref sortList,
													out closestDist,
													out closestMinPoint)
													== (sortList.Count - 1))
				{
					sortIsGood = true;
					//  clockwise check
					List<Point2D> ccCheckPoints = new List<Point2D>();
					for (int i = 0; i < sortList.Count; i++)
					{
						Entity entityCcCheck = sortList[i];
						Point2DArray pointList = entityCcCheck.GeneratePoints(ref db, 0.1);
						for (int j = 0; j < pointList.Count; j++)
						{
							ccCheckPoints.Add(pointList[j]);
						}
					}

					bool listIsCW = GeomUtils.IsClockwise(ccCheckPoints);
					if (clockwise != listIsCW)
					{
						// we need to flip the sort order and all the endpoints
						sortList.Reverse();
						for (int i = 0; i < sortList.Count; i++)
						{
							Entity temp = sortList[i];
							temp.ReversePoints();
						}

						ccCheckPoints.Clear();
						for (int i = 0; i < sortList.Count; i++)
						{
							Entity entityCcCheck = sortList[i];
							Point2DArray pointList = entityCcCheck.GeneratePoints(ref db, 0.1);
							for (int j = 0; j < pointList.Count; j++)
							{
								ccCheckPoints.Add(pointList[j]);
							}
						}

						listIsCW = GeomUtils.IsClockwise(ccCheckPoints);
						if (clockwise != listIsCW)
						{
							sortIsGood = false;
						}
					}
				}
			}

			return sortIsGood;
		}

		/// <summary>
		/// Finds the line or arc on a listed layer whose nearer endpoint is closest to pnt and
		/// strictly closer than tol, skipping ignoreThisIndex (-1 skips none). firstPointIsClosest
		/// tells which end matched. With no match, the result is false and closestIndex stays 0, so
		/// callers must check the return.
		/// </summary>
		public bool FindClosestLineOrArcIgnoreIndex(Point2D pnt, int ignoreThisIndex, ref EntList list,
													ref HashSet<int> layers, double tol,
													out int closestIndex, out bool firstPointIsClosest)
		{
			bool found = false;
			int count = list.Count;
			closestIndex = 0;
			firstPointIsClosest = false;

			double minDist = 1e36;
			for (int i = 0; i < count; i++)
			{
				if (i != ignoreThisIndex)
				{
					int kind = list[i].GetKind();
					if (kind == KIND_LINE2D || kind == KIND_ARC2D)
					{
						int layer = list[i].GetLayer();
						if (layers.Contains(layer))
						{
							double d1 = Math2D.Dist(pnt, list[i].GetFirstPoint());
							double d2 = Math2D.Dist(pnt, list[i].GetLastPoint());
							// When both ends are equally near, the last point is the one tested.
							if (d1 < d2)
							{
								if ((d1 < minDist) && (d1 < tol))
								{
									minDist = d1;
									closestIndex = i;
									firstPointIsClosest = true;
									found = true;
								}
							}
							else
							{
								if ((d2 < minDist) && (d2 < tol))
								{
									minDist = d2;
									closestIndex = i;
									firstPointIsClosest = false;
									found = true;
								}
							}
						}
					}
				}
			}
			return found;
		}

		/// <summary>
		/// Joins a gap by moving the two line or arc ends nearest closestMinPoint to their
		/// midpoint. Both ends must lie within m_EntitySortGapClosureTol, and the second search
		/// ignores the first hit, so two different entities are involved. For example, ends at
		/// (0,0) and (0.2,0) both move to (0.1,0). The entities in list are edited in place.
		/// </summary>
		public bool CloseGap(Point2D closestMinPoint, ref EntList list, ref HashSet<int> layers)
		{
			int closest1index;
			int closest2index;
			bool closest1Ep1;
			bool closest2Ep1;

			if (!FindClosestLineOrArcIgnoreIndex(closestMinPoint, -1, ref list,
													ref layers, m_EntitySortGapClosureTol,
													out closest1index, out closest1Ep1))
			{
				return false;
			}
			if (!FindClosestLineOrArcIgnoreIndex(closestMinPoint, closest1index, ref list,
													ref layers, m_EntitySortGapClosureTol,
													out closest2index, out closest2Ep1))
			{
				return false;
			}

			Entity e1 = list[closest1index];
			Entity e2 = list[closest2index];
			// Four cases choose which end of each entity moves, following which end was found
			// nearer.
			if (closest1Ep1 && closest2Ep1)
			{
				Point2D pMid = (e1.GetFirstPoint() + e2.GetFirstPoint()) / 2;
				e1.SetFirstPoint(pMid);
				e2.SetFirstPoint(pMid);
			}
			else if (closest1Ep1 && !closest2Ep1)
			{
				Point2D pMid = (e1.GetFirstPoint() + e2.GetLastPoint()) / 2;
				e1.SetFirstPoint(pMid);
				e2.SetLastPoint(pMid);
			}
			else if (!closest1Ep1 && closest2Ep1)
			{
				Point2D pMid = (e1.GetLastPoint() + e2.GetFirstPoint()) / 2;
				e1.SetLastPoint(pMid);
				e2.SetFirstPoint(pMid);
			}
			else
			{
				Point2D pMid = (e1.GetLastPoint() + e2.GetLastPoint()) / 2;
				e1.SetLastPoint(pMid);
				e2.SetLastPoint(pMid);
			}
			return true;
		}

		/// <summary>
		/// Sorts, and while the sort fails on a gap no wider than m_EntitySortGapClosureTol, closes
		/// that gap in list and sorts again. That retry happens only when m_EntitySortCloseGaps is
		/// set, which is false by default. CloseGap edits the caller's own entities. On failure the
		/// leftovers come back in noSortList. With breakEntities, notch entities among the
		/// leftovers are spliced into the chain where they fit.
		/// </summary>
		public bool SortEntList(ref EntList list, Point2D sortStartPoint, bool clockwise, ref HashSet<int> layers,
								bool breakEntities,
								out EntList noSortList, out EntList sortList,
								out double closestDist, out Point2D closestMinPoint)
		{

			bool sortIsGood = false;
			EntList noSort = new EntList();
			sortList = new EntList();
			noSortList = new EntList();

			sortIsGood = SortEntListCore(ref list, sortStartPoint, clockwise,
										 ref layers, out noSort, out sortList,
										 out closestDist, out closestMinPoint);
			if (!sortIsGood && m_EntitySortCloseGaps && (closestDist <= m_EntitySortGapClosureTol))
			{
				// close gaps and re-sort
				do
				{
					if (!CloseGap(closestMinPoint, ref list, ref layers))
					{
						noSortList = noSort;
						return false;
					}
					noSort.Clear();
					sortList.Clear();
					sortIsGood = SortEntListCore(ref list, sortStartPoint, clockwise,
												 ref layers, out noSort, out sortList,
												 out closestDist, out closestMinPoint);
				} while (!sortIsGood && m_EntitySortCloseGaps && (closestDist <= m_EntitySortGapClosureTol));
			}
			if (!sortIsGood)
			{
				noSortList = noSort;
				return false;
			}
			// the notches in noSort are inserted into the sorted list where possible,
			// everything else is added to noSortList

			if (breakEntities)
			{
				EntList notches = new EntList();
				for (int i = 0; i < noSort.Count; i++)
				{
					Entity e = noSort[i];
					if (e.IsNotch())
					{
						notches.Add(e);
					}
					else
					{
						noSortList.Add(e);
					}
				}

				// Notches are cast to Insert2D, so IsNotch must only be true for inserts. Each
				// notch is tried against the chain as already split by earlier ones.
				foreach (Entity entity in notches)
				{
					if (!InsertNotchIntoSortList((Insert2D)entity, ref sortList))
					{
						noSortList.Add(entity);
					}
				}
			}
			else
			{
				noSortList = noSort;
			}

			return true;
		}

		/// <summary>
		/// Returns true if any of the points lies within 0.01 of the entity; one such point is
		/// enough. It also reports which of those points is nearest the entity's first point. With
		/// no hits, closestToFirstPoint stays (0,0).
		/// </summary>
		bool PointsAreOnEntity(Entity e, List<Point2D> points, out Point2D closestToFirstPoint)
		{
			bool allAreOnEntity = false;
			DBase db = this;
			Point2D firstPointOfEntity = e.GetFirstPoint();
			closestToFirstPoint = new Point2D(0, 0);
			double minDist = double.MaxValue;
			double epsilon = 0.01;
			foreach (Point2D p in points)
			{
				if (e.DistanceToPoint(ref db, p) < epsilon)
				{
					allAreOnEntity = true;
					double dist = Math2D.Dist(firstPointOfEntity, p);
					if (dist < minDist)
					{
						minDist = dist;
						closestToFirstPoint = p;
					}
				}
			}
			return allAreOnEntity;
		}

		/// <summary>
		/// Explodes the notch and collects each piece's first point, then walks the chain looking
		/// for the first line or arc that one of those points lies on. That entity is split at the
		/// point nearest its start, and the chain is rebuilt as piece, notch, piece. At most one
		/// split happens per call. Otherwise the chain is rebuilt unchanged and false is returned.
		/// </summary>
		bool InsertNotchIntoSortList(Insert2D notch, ref EntList sortList)
		{
			bool inserted = false;
			DBase db = this;
			Matrix m = new Matrix();
			List<Point2D> notchPoints = new List<Point2D>();
			EntList notchList;

			// Forced explosion is switched on only around this Explode call and the previous
			// setting put back straight after.
			bool oldExplode = db.m_Sys.m_ForceExplode;
			db.m_Sys.m_ForceExplode = true;
			notch.Explode(ref db, out notchList, m);
			db.m_Sys.m_ForceExplode = oldExplode;
			foreach (Entity e in notchList)
			{
				notchPoints.Add(e.GetFirstPoint());
			}

			if (notchPoints.Count == 0)
			{
				return false; // we can't add an invalid Insert
			}

			EntList sortListCopy = new EntList();
			foreach (Entity entity in sortList)
			{
				bool isBreakable = false;
				if (entity.GetKind() == KIND_LINE2D || entity.GetKind() == KIND_ARC2D)
				{
					isBreakable = true;
				}

				Point2D closestPoint;
				if (!inserted && isBreakable && PointsAreOnEntity(entity, notchPoints, out closestPoint))
				{
					EntList entitySubList = new EntList();
					// The same point is given as both break points, and exactly two pieces are
					// required; any other count keeps the entity whole.
					if (GeomUtils.BreakEntity(entity, closestPoint, closestPoint, ref entitySubList) == 2)
					{
						EntList segments = new EntList();
						EntList segmentsSorted;

						// Orders the two pieces from the entity's first point, so the chain keeps
						// its direction through the notch.
						if (SortEntListNoClockwiseCheck(ref entitySubList, 0.01, entity.GetFirstPoint(),
														out segments, out segmentsSorted))
						{
							sortListCopy.Add(segmentsSorted[0]);
							sortListCopy.Add(notch);
							sortListCopy.Add(segmentsSorted[1]);
							inserted = true;
						}
						else
						{
							sortListCopy.Add(entity);
						}
					}
					else
					{
						sortListCopy.Add(entity);
					}
				}
				else
				{
					sortListCopy.Add(entity);
				}
			}
			// Refilling the same list object, instead of assigning a new one, keeps every
			// reference to it in step.
			sortList.Clear();
			foreach (Entity e in sortListCopy)
			{
				sortList.Add(e);
			}

			return inserted;
		}

		/// <summary>
		/// Like AddSymDef, but stores chained lines and arcs first, then all other entities. The
		/// definition is created even when sorting fails. sortOK tells whether the chain was
		/// complete, while the return value only reflects the name check. breakEntities is false,
		/// so notches are not spliced. Gap closing inside SortEntList may move endpoints of the
		/// caller's entities.
		/// </summary>
		public bool AddSymDefSorted(string name, Point2D basePoint, Point2D sortStartPoint, bool clockwise,
									ref EntList list, bool overwrite, ref HashSet<int> layers, out bool sortOK)
		{

			sortOK = false;

			if (m_SymDefs.HasDef(name))
			{
				if (overwrite)
				{
					m_SymDefs.RemoveDef(name);
				}
				else
				{
					MessageBox.Show(String.Format("{0} already exists", name));
					return false;
				}
			}

			Matrix m = new Matrix();
			EntList noSortList, sortList;
			double closestDist;
			Point2D closestMinPoint;

			sortOK = SortEntList(ref list, sortStartPoint, clockwise, ref layers, false,
									out noSortList, out sortList, out closestDist, out closestMinPoint);

			m_SymDefs.NewDef(name, basePoint);
			EntList l;
			m_SymDefs.Find(out l, name);

			for (int i = 0; i < sortList.Count; i++)
			{
				Entity e = sortList[i].Clone(m);
				l.Add(ref e);
			}
			for (int i = 0; i < noSortList.Count; i++)
			{
				Entity e = noSortList[i].Clone(m);
				l.Add(ref e);
			}
			return true;
		}

		/// <summary>
		/// Hands out the held SymDefs object itself; the result is always true.
		/// </summary>
		public bool GetSymDefs(out SymDefs defs)
		{
			defs = m_SymDefs;
			return true;
		}

		/// <summary>
		/// Print preview can lock the extents so its scaling stays the same. Otherwise bounds come
		/// from the main list, whichever section is active.
		/// </summary>
		public BRect2D GetBounds()
		{
			DBase db = this;
			BRect2D r;
			if (m_UsePrintPreviewLockedExtents)
			{
				r = new BRect2D(m_PrintPreviewLockedExtents);
			}
			else
			{
				r = m_EntList.GetBounds(ref db);
			}
			return r;
		}

		public int GetCount()
		{
			return GetEntList().GetCount();
		}

		public bool GetSymEntList(out EntList el, string SymName)
		{
			if (m_SymDefs.Find(out el, SymName))
			{
				return true;
			}
			return false;
		}

		public void SetPurge(bool bPurge)
		{
			m_PurgeObjects = bPurge;
		}

		public bool GetPurge()
		{
			return m_PurgeObjects;
		}

		/// <summary>
		/// Indices outside the main list are ignored.
		/// </summary>
		public void RemoveObject(int i)
		{
			if (i >= 0 && i < m_EntList.Count)
			{
				m_EntList.RemoveAt(i);
			}
		}

		/// <summary>
		/// Removes entities from the end of the main list back to index. An index at or past Count
		/// removes nothing, and index 0 empties the list.
		/// </summary>
		public void TruncFrom(int index)
		{
			int i;
			for (i = m_EntList.Count - 1; i >= index; i--)
			{
				m_EntList.RemoveAt(i);
			}
		}

		/// <summary>
		/// Opens undo recording of an OP_ operation through the undo manager.
		/// </summary>
		public void InitUndo(int OP)
		{
			DBase db = this;
			m_UndoMgr.InitUndo(OP, ref db);

			DBase db1 = this;
			m_UndoMgr.InitUndo(OP, ref db1);
		}

		/// <summary>
		/// The main list field is passed by ref, so the undo manager can work on it directly or
		/// replace it.
		/// </summary>
		public void Undo()
		{
			DBase db = this;
			m_UndoMgr.Undo(ref m_EntList, ref db);
		}

		public void Redo()
		{
			DBase db = this;
			m_UndoMgr.Redo(ref m_EntList, ref db);
		}

		public void AddNewUndo(ref Entity e)
		{
			DBase db = this;
			m_UndoMgr.AddNewUndo(ref e, ref db);
		}

		public void AddNewUndo(ref EntList EL)
		{
			DBase db = this;
			m_UndoMgr.AddNewUndo(ref EL, ref db);
		}

		/// <summary>
		/// Sends each entity through Add, so the active section and layer registration apply to
		/// every one.
		/// </summary>
		public void AddObjects(ref EntList EL)
		{
			int i;
			int count = EL.Count;
			for (i = 0; i < count; i++)
			{
				Entity e = EL[i];
				Add(ref e);
			}
		}

		/// <summary>
		/// A null entity is skipped rather than handed to the undo manager.
		/// </summary>
		public void MarkOriginalUndo(ref Entity e, bool bResetSelect)
		{
			if (e != null)
			{
				m_UndoMgr.MarkOriginalUndo(ref e, bResetSelect);
			}
		}

		public void MarkOriginalUndo(ref Entity e)
		{
			m_UndoMgr.MarkOriginalUndo(ref e, true);
		}

		public void MarkOriginalUndo(ref EntList el)
		{
			m_UndoMgr.MarkOriginalUndo(ref el, true);
		}

		public bool FindObject(KindSet kinds, Point2D p, out Entity eFound)
		{
			int notUsed = 0;
			return FindObject(kinds, p, out eFound, out notUsed);
		}

		public bool FindObject(Point2D p, out Entity eFound)
		{
			int notUsed = 0;
			KindSet kinds = new KindSet();
			return FindObject(kinds, p, out eFound, out notUsed);
		}

		public bool FindObject(Point2D p, out Entity eFound, out int FoundIndex)
		{
			KindSet kinds = new KindSet();
			return FindObject(kinds, p, out eFound, out FoundIndex);
		}

		/// <summary>
		/// Finds the entity nearest p among valid entities on passing layers, of the listed kinds
		/// (an empty KindSet allows all), whose bounds meet the world window. It scans the main
		/// list from the end and keeps only strictly smaller distances, so on a tie the later
		/// entity wins. eFound and FoundIndex are filled even when the pixel test fails. The list
		/// cursor is restored before returning.
		/// </summary>
		public bool FindObject(KindSet kinds, Point2D p, out Entity eFound, out int FoundIndex)
		{
			int SaveIndex = m_EntList.m_CurrentIndex;
			FoundIndex = 0;
			DBase db = this;
			BRect2D workingWindow = m_Pipeline.GetWorldWindow();
			double minDist = double.MaxValue;
			double dist;
			eFound = null;
			int i;
			int n = m_EntList.GetCount() - 1;

			for (i = n; i >= 0; i--)
			{
				Entity e = m_EntList.Get(i);
				if (e.IsValid() && LayerOK(e.GetLayer()))
				{
					int kind = e.GetKind();
					if ((kinds.Count == 0 || kinds.Contains(kind)) && e.GetBounds(ref db).Intersect(ref workingWindow))
					{
						dist = e.DistanceToPoint(ref db, p);
						if (dist < minDist)
						{
							minDist = dist;
							eFound = e;
							FoundIndex = i;
						}
					}
				}
			}

			bool found = false;
			// For example, a world distance that maps to 6 pixels passes the default tolerance of
			// 10, while 12 pixels fails.
			if ((minDist < double.MaxValue) && (m_Pipeline.WorldToScreen(minDist) < m_PixelSearchTolerance))
			{
				found = true;
			}

			m_EntList.m_CurrentIndex = SaveIndex;

			return found;
		}

		/// <summary>
		/// Picks with FindObject. If the selection manager accepts the entity, Select is applied
		/// and tools are notified. e is set to null on every false return.
		/// </summary>
		public bool FindAndSelectObject(Point2D p, out Entity e, int Select)
		{
			DBase db = this;
			if (FindObject(p, out e) == true)
			{
				if (db.m_SelMgr.PassSelectTest(ref db, ref e) == true)
				{
					if (Select == SELECT_UNSELECT)
					{
						e.SetSelected(false);
					}

					if (Select == SELECT_SELECT)
					{
						e.SetSelected(true);
					}

					if (Select == SELECT_TOGGLE || Select == SELECT_REMOVE)
					{
						e.SetSelected(!e.GetSelected());
					}
					m_ToolMgr.FireOnSelectObject(ref db);
					return true;
				}
			}
			e = null;
			return false;
		}

		/// <summary>
		/// Keeps the two nearest candidates in one pass: a new best pushes the old best into second
		/// place. For example, distances 3, 1, 2 end with best 1 and second 2. Both must fall
		/// within the pixel tolerance for success.
		/// </summary>
		public bool FindTwoObjects(Point2D p, out Entity e1, out Entity e2)
		{
			int SaveIndex = m_EntList.m_CurrentIndex;
			DBase db = this;
			BRect2D workingWindow = m_Pipeline.GetWorldWindow();
			double minDist = double.MaxValue;
			double minDist2 = double.MaxValue;
			double dist;
			e1 = null;
			e2 = null;
			Entity e;
			bool found = false;

			if (LastValid(out e) == true)
			{
				do
				{
					if (LayerOK(e.GetLayer()) && e.GetBounds(ref db).Intersect(ref workingWindow))
					{
						dist = e.DistanceToPoint(ref db, p);
						if (dist < minDist)
						{
							minDist2 = minDist;
							e2 = e1;
							minDist = dist;
							e1 = e;
						}
						else if (dist < minDist2)
						{
							minDist2 = dist;
							e2 = e;
						}
					}
				} while (PrevValid(out e) == true);
			}

			found = false;
			if ((minDist < double.MaxValue) && (minDist2 < double.MaxValue))
			{
				int screenDist1 = m_Pipeline.WorldToScreen(minDist);
				int screenDist2 = m_Pipeline.WorldToScreen(minDist2);
				if ((screenDist1 < m_PixelSearchTolerance) && (screenDist2 < m_PixelSearchTolerance))
				{
					found = true;
				}
			}

			m_EntList.m_CurrentIndex = SaveIndex;

			return found;
		}

		/// <summary>
		/// Tests every near-point snap point of each non-erased entity on a passing layer and keeps
		/// the one nearest p. A PixelTol of zero keeps the current tolerance; any other value
		/// replaces m_PixelSearchTolerance for later searches too. FoundPoint stays p when no snap
		/// point exists.
		/// </summary>
		public bool FindClosestPoint(Point2D p, out Entity e, out Point2D FoundPoint, int PixelTol)
		{

			DBase db = this;
			int SaveIndex = m_EntList.m_CurrentIndex;
			FoundPoint = p;
			double dist;
			double minDist = double.MaxValue;
			e = null;
			Entity ex;

			if (LastValid(out ex) == true)
			{
				do
				{
					if (LayerOK(ex.GetLayer()) == true)
					{
						Point2DArray points;
						int pointCount = ex.GetNearPointSnapPoints(ref db, out points);
						int i;
						for (i = 0; i < pointCount; i++)
						{
							Point2D pCurrent = points[i];
							dist = Math2D.Dist(p, pCurrent);
							if (dist < minDist)
							{
								minDist = dist;
								e = ex;
								FoundPoint = new Point2D(pCurrent);
							}
						}
					}
				} while (PrevValid(out ex) == true);
			}

			if (PixelTol == 0)
			{
				PixelTol = m_PixelSearchTolerance;
			}
			m_PixelSearchTolerance = PixelTol;

			bool found = false;
			if ((minDist < double.MaxValue) && (m_Pipeline.WorldToScreen(minDist) < m_PixelSearchTolerance))
			{
				found = true;
			}

			m_EntList.m_CurrentIndex = SaveIndex;

			return found;
		}

		/// <summary>
		/// Fits the world window to ComputeBounds over the pipeline's current screen corners. It
		/// does this only when the active list holds more than one entity.
		/// </summary>
		public void ZoomAll()
		{
			if (GetCount() > 1)
			{

				int Width = (int)Math.Abs(m_Pipeline.iwll.x - m_Pipeline.iwur.x);
				int Height = (int)Math.Abs(m_Pipeline.iwll.y - m_Pipeline.iwur.y);
				Bitmap b = new Bitmap(Width, Height);
				Graphics g = Graphics.FromImage(b);

				BRect2D R = ComputeBounds();

				Point2D wll = m_Pipeline.GetWorldLL();
				Point2D wur = m_Pipeline.GetWorldUR();

				Point2D newLL = new Point2D(R.Min());
				Point2D newUR = new Point2D(R.Max());
				Point2D newLLscreen = new Point2D(m_Pipeline.iwll);
				Point2D newURscreen = new Point2D(m_Pipeline.iwur);
				m_Pipeline.SetWorld2D(newLLscreen, newURscreen, newLL, newUR);
			}
		}

		/// <summary>
		/// Clears entities and symbol definitions but leaves undo history and the purge flag alone,
		/// unlike RemoveAll.
		/// </summary>
		public void ClearAll()
		{
			m_EntList.Clear();
			m_SymDefs.Clear();
		}

		// Get All Entities EXCEPT Erased
		public void GetNonErasedEntities(ref EntList A)
		{
			// Appends to whatever A already holds; only the main list is scanned.
			int n = m_EntList.GetCount();
			int i;
			for (i = 0; i < n; i++)
			{
				Entity e = m_EntList.Get(i);
				if (!e.IsErased())
				{
					A.Add(ref e);
				}
			}
		}

		/// <summary>
		/// Same as GetNonErasedEntities, but also requires the entity to be selected.
		/// </summary>
		public void GetSelectedEntities(ref EntList A)
		{
			int n = m_EntList.GetCount();
			int i;
			for (i = 0; i < n; i++)
			{
				Entity e = m_EntList.Get(i);
				if (!e.IsErased() && e.IsSelected())
				{
					A.Add(ref e);
				}
			}
		}

		/// <summary>
		/// Applies M to each entity in elSelected as an undoable operation. With MakeCopy the
		/// clones are recorded as additions and the originals deselected. Without it, the originals
		/// are first marked for undo under OP_MODIFY, then the clones are recorded. Clones are
		/// deselected before AddNewUndo and reselected afterwards unless DeSelect is set. Returns
		/// false only for an empty selection.
		/// </summary>
		public bool TransformSelectedMakeUndoable(ref EntList elSelected, ref Matrix M, bool MakeCopy, bool DeSelect)
		{
			DBase db = this;

			int SaveIndex = m_EntList.m_CurrentIndex;
			int n = elSelected.Count;
			if (n > 0)
			{
				if (MakeCopy)
				{
					m_UndoMgr.InitUndo(DBase.OP_ADD, ref db);
					int i;
					for (i = 0; i < n; i++)
					{
						Entity e = null;
						elSelected.Get(out e, i);
						Entity eClone = e.Clone(M);
						e.SetSelected(false);
						eClone.SetSelected(false);
						db.AddNewUndo(ref eClone);
						if (!DeSelect)
							eClone.SetSelected(true);
					}
				}
				else
				{
					m_UndoMgr.InitUndo(DBase.OP_MODIFY, ref db);
					m_UndoMgr.MarkOriginalUndo(ref elSelected, true);
					int i;
					for (i = 0; i < n; i++)
					{
						Entity e = null;
						elSelected.Get(out e, i);
						Entity eClone = e.Clone(M);
						eClone.SetSelected(false);
						db.AddNewUndo(ref eClone);
						if (!DeSelect)
							eClone.SetSelected(true);
					}
				}
			}
			m_EntList.m_CurrentIndex = SaveIndex;
			if (n > 0)
				return true;
			return false;
		}

		/// <summary>
		/// Pans by value percent of the window size from its centre. For example, value 10 on a
		/// 200-wide window moves 20 world units right. The vertical value is negated, so a positive
		/// value lowers the centre's world y.
		/// </summary>
		public void Scroll(int value, bool Horz)
		{
			Point2D P = m_Pipeline.GetWorldWindow().Center();
			BRect2D R = m_Pipeline.GetWorldWindow();

			double d = (double)value;
			if (Horz)
			{
				double dx = R.Width() * (d / 100);
				P.x += dx;
			}
			else
			{
				double dy = R.Height() * ((-d) / 100);
				P.y += dy;
			}
			m_Pipeline.Pan(P);
		}

		/// <summary>
		/// The tile methods pass straight through to m_TileMgr.
		/// </summary>
		public bool OnTileClick(Point2D p, bool Select)
		{
			return m_TileMgr.OnTileClick(p, Select);
		}

		public bool HightlightThisTile(int row, int col)
		{
			return m_TileMgr.HightlightThisTile(row, col);
		}

		public int FindTileIndexByRowCol(int row, int col)
		{
			return m_TileMgr.FindTileIndexByRowCol(row, col);
		}

		public void UpdateTile(int row, int col, BRect2D PageRect, bool TileSelected)
		{
			m_TileMgr.UpdateTile(row, col, PageRect, TileSelected);
		}

		public void ResetTiles()
		{
			m_TileMgr.Reset();
		}

		/// <summary>
		/// Drops erased entities by copying the survivors to a temporary list and refilling the
		/// main list, so the survivors keep their order. Undo history is not touched here.
		/// </summary>
		public void PurgeErased()
		{
			EntList nel = new EntList();
			int originalCount = m_EntList.GetCount();
			if (originalCount > 0)
			{
				int i;
				int n;
				for (i = 0; i < originalCount; i++)
				{
					Entity e = m_EntList[i];
					if (!e.IsErased())
					{
						nel.Add(e);
					}
				}
				m_EntList.Clear();
				n = nel.GetCount();
				for (i = 0; i < n; i++)
				{
					Entity e = nel[i];
					m_EntList.Add(e);
				}
			}
		}

		public string m_PreviousImagePath;
		/// <summary>
		/// Read by GetPurge; RemoveAll clears it.
		/// </summary>
		public bool m_PurgeObjects;
		public string m_PrevCmdString;
		/// <summary>
		/// Cached rendering; DrawingModified disposes it and clears the reference.
		/// </summary>
		public BackBufferInfo m_BackBuffer;

		public LinetypeDefArray m_Linetypes; // array

		/// <summary>
		/// The main list, which picking, purging and undo use directly whatever section is active.
		/// </summary>
		public EntList m_EntList;
		public SymDefs m_SymDefs;
		public UndoMgr m_UndoMgr;
		public LayerMgr m_LayerMgr;
		public PenMgr m_PenMgr;
		public Settings m_Vars; // real units ( not screen )
		public SystemSettings m_Sys; // real units ( not screen )
		public ToolMgr m_ToolMgr; // for plugins and other tools ( snaps etc. )
		public Pipeline m_Pipeline;
		public bool m_PrintMode;


		public SelMgr m_SelMgr;

		public TileMgr m_TileMgr;		// used when we're tiling the drawing
		public bool m_EntitySection; // only used when loading
		public string m_DefSectionName; // only used when loading
		public int m_CurrentDefIndex; // only used when loading
		public bool m_LayerDisplayInSymDefs; // only invoked from UI when it's appropriate
		public bool m_RefPointOnlyForTextBoundsCompute;
		public bool m_UsePrintPreviewLockedExtents;
		public BRect2D m_PrintPreviewLockedExtents; // used by PrintPreview for scaling consistently
		public BRect2D m_WhiteArea; // used by PrintPreview to display "below paper image" area		
		public bool m_DrawingModified; // Any changes make it true, but repaint resets it to false
		public bool m_fillDisplay;
		public BRect2D m_PageRect;
		public BRect2D m_BigPageRect;
		public EntList m_PaperA;

		public CADEngine.NET.CADControl m_CAD;
		public BRect2D m_brView;
		public string m_ReprintString;
		public bool m_EnableLogging;
		/// <summary>
		/// Off by default, so SortEntList closes no gaps unless this is set.
		/// </summary>
		public bool m_EntitySortCloseGaps = false;
	}
}
