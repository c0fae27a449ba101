using System;

namespace lorrira
{
    /// <summary>
    /// An interactive tool: a state machine driven by clicks. m_State counts the points taken
    /// and m_StateCount is how many the tool needs. Rubber entities are the ones the tool is
    /// building; CompleteAddTool commits them as one undo step.
    /// </summary>
    [Serializable]
    public abstract class Tool
    {
        public int m_State = 0;
        public int m_StateCount = 0;
        public string m_Message = "";
        public EntList m_Rubber = new EntList();
        [NonSerialized]
        public ToolMgr m_ToolMgr;

        public virtual void Init(ref DBase DB)
        {
            m_State = 0;
        }

        public abstract int GetID();

        public virtual bool IsPointState()
        {
            return false;
        }

        public virtual void OnLButtonDown(Point2D p, ref DBase DB)
        {
        }

        public virtual string GetToolMessage()
        {
            return "";
        }

        /// <summary>
        /// Returns the state before the step and moves to the next one; past the last state (or
        /// when the count was never set) it stays where it is.
        /// </summary>
        public int IncState()
        {
            int old = m_State;
            if (m_StateCount == 0 || m_State < m_StateCount)
            {
                m_State++;
            }
            return old;
        }

        public void IAmDone()
        {
            IAmDone("");
        }

        /// <summary>
        /// Ends the tool: the message goes to the tool manager's message line and the manager
        /// reports ToolComplete with this tool's ID.
        /// </summary>
        public void IAmDone(string message)
        {
            m_Message = message;
            if (m_ToolMgr != null)
            {
                m_ToolMgr.OnToolDone(this);
            }
        }

        public void AddRubber(ref Entity e, ref DBase DB)
        {
            m_Rubber.Add(ref e);
        }

        /// <summary>
        /// Adds the rubber entities to the drawing as one OP_ADD undo step.
        /// </summary>
        public void CompleteAddTool(ref DBase DB)
        {
            DB.InitUndo(DBase.OP_ADD);
            DB.AddNewUndo(ref m_Rubber);
            m_Rubber = new EntList();
        }

        /// <summary>
        /// Erases the listed entities as one OP_ERASE undo step.
        /// </summary>
        public void CompleteEraseTool(ref DBase DB, ref EntList el)
        {
            DB.InitUndo(DBase.OP_ERASE);
            DB.MarkOriginalUndo(ref el);
        }
    }
}
