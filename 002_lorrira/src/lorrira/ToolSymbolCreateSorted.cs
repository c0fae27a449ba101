/*
 * Runs a two-point tool that turns the current selection into a sorted symbol definition. Init
 * refuses when nothing is selected and asks for the name, replace and clockwise options in a
 * dialog. The user then clicks a reference point and a sort start point. The second click hands
 * the selection, both points, the direction and the layer set to DB.AddSymDefSorted. It then
 * either replaces the selection with an insert of the new symbol or clears the selection. SetData
 * takes the same path from code by feeding both points to OnLButtonDown.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using CADEngine.NET;

namespace lorrira
{
    [Serializable]
    public class ToolSymbolCreateSorted : Tool
    {
        /// <summary>
        /// With a selection present, a confirmed dialog leaves the tool running in state 0, waiting
        /// for points; a cancelled dialog ends it without a message.
        /// </summary>
        public override void Init(ref DBase DB)
        {
            this.m_State = 0;
            this.m_StateCount = 2;
            if (!DB.IsAnythingSelected())
            {
                this.IAmDone("No Objects are Selected");
                return;
            }
            SymbolCreateSortedDlg dlg = new SymbolCreateSortedDlg();
            if (dlg.ShowDialog() == DialogResult.OK)
            {
                this.m_name = dlg.GetName();
                this.m_replace = dlg.GetReplace();
                this.m_clockwise = dlg.GetClockwise();
                // The dialog names no layers, so the path is taken from layer 1, as SetData does.
                this.m_layers.Add(1);
                return;
            }
            this.IAmDone();
        }

        public override int GetID()
        {
            return 2235;
        }

        /// <summary>
        /// Fills the options and layers directly, plays both clicks and then ends the tool. An
        /// empty layers array stands for layer 1. Repeated numbers collapse in the set, and the set
        /// is not cleared here, so numbers from earlier calls on this instance remain.
        /// </summary>
        public void SetData(ref DBase DB, string name, Point2D refPoint, bool replace, Point2D startSortPoint, bool clockwise, int[] layers)
        {
            if (!DB.IsAnythingSelected())
            {
                this.IAmDone("No Objects are Selected");
                return;
            }
            if (layers.Length == 0)
            {
                this.m_layers.Add(1);
            }
            else
            {
                for (int i = 0; i < layers.Length; i++)
                {
                    this.m_layers.Add(layers[i]);
                }
            }
            this.m_name = name;
            this.m_replace = replace;
            this.m_clockwise = clockwise;
            this.OnLButtonDown(refPoint, ref DB);
            this.OnLButtonDown(startSortPoint, ref DB);
            this.IAmDone();
        }

        public override bool IsPointState()
        {
            return true;
        }

        /// <summary>
        /// The value returned by IncState picks the step: 0 stores the reference point and prompts
        /// for the sort start point, 1 stores that point and builds the symbol, and any other value
        /// is ignored.
        /// </summary>
        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            int state = this.IncState();
            if (state == 0)
            {
                this.m_refPoint = new Point2D(p);
                MessageBox.Show("Enter sort start point.");
                return;
            }
            if (state != 1)
            {
                return;
            }
            this.m_startSortPoint = new Point2D(p);
            DB.m_SelMgr.GetSelectedList(ref DB, out this.m_selected);
            // If no reference point was stored, the lower-left corner of the database bounds is
            // used instead.
            if (this.m_refPoint == null)
            {
                this.m_refPoint = new Point2D(DB.ComputeBounds().LL());
            }
            // AddSymDefSorted always receives true for its replace argument; m_replace only
            // decides below whether an insert takes the selection's place.
            bool replace = true;
            DB.AddSymDefSorted(this.m_name, this.m_refPoint, this.m_startSortPoint, this.m_clockwise, ref this.m_selected, replace, ref this.m_layers, out this.m_sortOK);
            // When replacing, the insert is placed at the reference point, on the current
            // layer. The selected objects are then erased. Otherwise the
            // selection is just cleared.
            if (this.m_replace)
            {
                Entity entity = new Insert2D();
                Insert2D insert2D = (Insert2D)entity;
                insert2D.SetName(this.m_name);
                entity.SetPoint(0, this.m_refPoint);
                entity.SetLayer(DB.GetCurrentLayer());
                this.AddRubber(ref entity, ref DB);
                this.CompleteAddTool(ref DB);
                this.CompleteEraseTool(ref DB, ref this.m_selected);
                return;
            }
            DB.m_SelMgr.ClearSelection(ref DB);
        }

        /// <summary>
        /// State 0 asks for the reference point and state 1 for the sort start point; any other
        /// state gives an empty message.
        /// </summary>
        public override string GetToolMessage()
        {
            string result = "";
            int state = this.m_State;
            if (state != 0)
            {
                if (state == 1)
                {
                    result = "Symbol Create Sorted: Enter sort start point >";
                }
            }
            else
            {
                result = "Symbol Create Sorted: Enter reference point >";
            }
            return result;
        }

        public ToolSymbolCreateSorted()
        {
        }

        public string m_name = "";

        public bool m_clockwise = true;

        /// <summary>
        /// Layer numbers passed to AddSymDefSorted; as a set, it holds each number once.
        /// </summary>
        private HashSet<int> m_layers = new HashSet<int>();
        public EntList m_selected;
        /// <summary>
        /// Null until the first click stores a point.
        /// </summary>
        public Point2D m_refPoint;
        public bool m_replace;
        public Point2D m_startSortPoint;
        public bool m_sortOK;
    }
}
