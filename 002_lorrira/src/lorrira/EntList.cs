using System;
using System.Collections.Generic;

namespace lorrira
{
    /// <summary>
    /// An ordered list of entities with a cursor (m_CurrentIndex) for First/Next/Last/Prev. As a
    /// symbol definition it also carries its name, base point and "do not explode" flag.
    /// </summary>
    [Serializable]
    public class EntList : List<Entity>
    {
        public int m_CurrentIndex = -1;
        public string m_Name = "";
        public Point2D m_Base = new Point2D();
        public bool m_DoNotExplode = false;

        public EntList()
        {
        }

        public void Add(ref Entity e)
        {
            Add(e);
        }

        public int GetCount()
        {
            return Count;
        }

        public Entity Get(int i)
        {
            return this[i];
        }

        /// <summary>
        /// The entity at index i (the handle DBase hands out); false and null when out of range.
        /// </summary>
        public bool Get(out Entity e, int i)
        {
            if (i >= 0 && i < Count)
            {
                e = this[i];
                return true;
            }
            e = null;
            return false;
        }

        public bool First(out Entity e)
        {
            m_CurrentIndex = 0;
            return Get(out e, m_CurrentIndex);
        }

        public bool Next(out Entity e)
        {
            if (m_CurrentIndex < Count)
            {
                m_CurrentIndex++;
            }
            return Get(out e, m_CurrentIndex);
        }

        public bool Last(out Entity e)
        {
            m_CurrentIndex = Count - 1;
            return Get(out e, m_CurrentIndex);
        }

        public bool Prev(out Entity e)
        {
            if (m_CurrentIndex >= 0)
            {
                m_CurrentIndex--;
            }
            return Get(out e, m_CurrentIndex);
        }

        public int GetCurrentIndex()
        {
            return m_CurrentIndex;
        }

        public void SetCurrentIndex(int index)
        {
            m_CurrentIndex = index;
        }

        public Point2D GetBase()
        {
            return new Point2D(m_Base);
        }

        /// <summary>
        /// Union of the bounds of every entity in the list, erased ones too.
        /// </summary>
        public BRect2D GetBounds(ref DBase DB)
        {
            BRect2D r = new BRect2D();
            foreach (Entity e in this)
            {
                r = r + e.GetBounds(ref DB);
            }
            return r;
        }
    }

    /// <summary>
    /// The symbol definition table: named entity lists in creation order. Names are matched
    /// without regard to case and kept as given.
    /// </summary>
    [Serializable]
    public class SymDefs : List<EntList>
    {
        public int GetDefCount()
        {
            return Count;
        }

        public bool GetDefName(int i, out string name)
        {
            if (i >= 0 && i < Count)
            {
                name = this[i].m_Name;
                return true;
            }
            name = "";
            return false;
        }

        public void SetDefName(int i, string name)
        {
            this[i].m_Name = name;
        }

        public int GetDefIndex(string name)
        {
            return FindIndex(d => string.Equals(d.m_Name, name, StringComparison.OrdinalIgnoreCase));
        }

        public bool HasDef(string name)
        {
            return GetDefIndex(name) >= 0;
        }

        public void RemoveDef(string name)
        {
            int i = GetDefIndex(name);
            if (i >= 0)
            {
                RemoveAt(i);
            }
        }

        /// <summary>
        /// Adds an empty definition with the given name and base point.
        /// </summary>
        public void NewDef(string name, Point2D basePoint)
        {
            EntList el = new EntList();
            el.m_Name = name;
            el.m_Base = new Point2D(basePoint);
            Add(el);
        }

        public bool Find(out EntList el, string name)
        {
            int i = GetDefIndex(name);
            el = i >= 0 ? this[i] : null;
            return el != null;
        }

        public bool GetDef(out EntList el, string name)
        {
            return Find(out el, name);
        }

        public Point2D GetBasePoint(int i)
        {
            return this[i].GetBase();
        }
    }

    [Serializable]
    public class StringArray : List<string>
    {
    }

    /// <summary>
    /// A set of entity kinds; empty stands for every kind.
    /// </summary>
    [Serializable]
    public class KindSet : HashSet<int>
    {
    }

    /// <summary>
    /// A dash pattern: lengths in world units, positive draws, negative is a gap, 0 a dot.
    /// </summary>
    [Serializable]
    public class LinetypeDef
    {
        public string m_Name;
        public string m_Description;
        public double[] m_Dashes;

        public LinetypeDef(string name, string description, params double[] dashes)
        {
            m_Name = name;
            m_Description = description;
            m_Dashes = dashes;
        }
    }

    [Serializable]
    public class LinetypeDefArray : List<LinetypeDef>
    {
    }
}
