using System;

namespace lorrira
{
    public delegate void ToolNotifyHandler();
    public delegate void ToolCompleteHandler(int id);
    public delegate void ToolMessageHandler(string message);

    /// <summary>
    /// Runs the current tool and reports to the control through events: SelectObject when a
    /// pick changed the selection, ToolComplete(id) when a tool ends, Message with its text.
    /// </summary>
    [Serializable]
    public class ToolMgr
    {
        public Tool m_Tool;

        [field: NonSerialized]
        public event ToolNotifyHandler SelectObject;
        [field: NonSerialized]
        public event ToolCompleteHandler ToolComplete;
        [field: NonSerialized]
        public event ToolMessageHandler Message;

        /// <summary>
        /// Makes the tool current and initialises it; it may end at once (see IAmDone).
        /// </summary>
        public void StartTool(Tool tool, ref DBase DB)
        {
            m_Tool = tool;
            tool.m_ToolMgr = this;
            tool.Init(ref DB);
        }

        public int GetCurrentToolId()
        {
            return m_Tool != null ? m_Tool.GetID() : 0;
        }

        /// <summary>
        /// Passes a click to the current tool.
        /// </summary>
        public void OnLButtonDown(Point2D p, ref DBase DB)
        {
            if (m_Tool != null)
            {
                m_Tool.OnLButtonDown(p, ref DB);
            }
        }

        public void FireOnSelectObject(ref DBase DB)
        {
            if (SelectObject != null)
            {
                SelectObject();
            }
        }

        internal void OnToolDone(Tool tool)
        {
            if (m_Tool == tool)
            {
                m_Tool = null;
            }
            if (!string.IsNullOrEmpty(tool.m_Message) && Message != null)
            {
                Message(tool.m_Message);
            }
            if (ToolComplete != null)
            {
                ToolComplete(tool.GetID());
            }
        }
    }
}
