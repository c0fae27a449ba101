using System;
using System.Collections.Generic;

namespace lorrira
{
    /// <summary>
    /// Undo and redo by groups. A group (begun by InitUndo) records the entities it added and the
    /// originals it erased. Undo erases the added ones and restores the originals; Redo does the
    /// reverse. An entity that a purge took out of the drawing is put back at the end.
    /// </summary>
    [Serializable]
    public class UndoMgr
    {
        [Serializable]
        private class UndoGroup
        {
            public List<Entity> m_Added = new List<Entity>();
            public List<Entity> m_Originals = new List<Entity>();
        }

        private List<UndoGroup> m_Groups = new List<UndoGroup>();
        private int m_Next = 0;     // groups below this index are done, the rest can be redone

        public UndoMgr()
        {
        }

        public void Init()
        {
            m_Groups.Clear();
            m_Next = 0;
        }

        /// <summary>
        /// Starts a group and drops what could be redone. A group with nothing recorded yet is
        /// reused, so calling this twice in a row makes one undo step.
        /// </summary>
        public void InitUndo(int op, ref DBase DB)
        {
            m_Groups.RemoveRange(m_Next, m_Groups.Count - m_Next);
            if (m_Next > 0)
            {
                UndoGroup last = m_Groups[m_Next - 1];
                if (last.m_Added.Count == 0 && last.m_Originals.Count == 0)
                {
                    return;
                }
            }
            UndoGroup g = new UndoGroup();
            m_Groups.Add(g);
            m_Next = m_Groups.Count;
        }

        private UndoGroup Current()
        {
            if (m_Next == 0 || m_Next < m_Groups.Count)
            {
                DBase none = null;
                InitUndo(DBase.OP_ADD, ref none);
            }
            return m_Groups[m_Next - 1];
        }

        /// <summary>
        /// Adds the entity to the drawing and records it in the current group.
        /// </summary>
        public void AddNewUndo(ref Entity e, ref DBase DB)
        {
            DB.Add(ref e);
            Current().m_Added.Add(e);
        }

        public void AddNewUndo(ref EntList el, ref DBase DB)
        {
            for (int i = 0; i < el.Count; i++)
            {
                Entity e = el[i];
                AddNewUndo(ref e, ref DB);
            }
        }

        /// <summary>
        /// Erases the original (deselecting it when asked) and records it in the current group.
        /// </summary>
        public void MarkOriginalUndo(ref Entity e, bool resetSelect)
        {
            e.SetErased(true);
            if (resetSelect)
            {
                e.SetSelected(false);
            }
            Current().m_Originals.Add(e);
        }

        public void MarkOriginalUndo(ref EntList el, bool resetSelect)
        {
            for (int i = 0; i < el.Count; i++)
            {
                Entity e = el[i];
                MarkOriginalUndo(ref e, resetSelect);
            }
        }

        private static void Show(List<Entity> list, bool show, EntList drawing)
        {
            foreach (Entity e in list)
            {
                e.SetErased(!show);
                if (show && !drawing.Contains(e))
                {
                    drawing.Add(e);
                }
            }
        }

        public bool Undo(ref EntList drawing, ref DBase DB)
        {
            if (m_Next == 0)
            {
                return false;
            }
            UndoGroup g = m_Groups[--m_Next];
            Show(g.m_Added, false, drawing);
            Show(g.m_Originals, true, drawing);
            return true;
        }

        public bool Redo(ref EntList drawing, ref DBase DB)
        {
            if (m_Next >= m_Groups.Count)
            {
                return false;
            }
            UndoGroup g = m_Groups[m_Next++];
            Show(g.m_Originals, false, drawing);
            Show(g.m_Added, true, drawing);
            return true;
        }
    }
}
