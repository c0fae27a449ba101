using System;
using System.Collections.Generic;

namespace lorrira
{
    /// <summary>
    /// Per-layer state: shown or hidden, locked, and whether an entity was ever added on it.
    /// Layers not yet touched are shown, unlocked and empty.
    /// </summary>
    [Serializable]
    public class LayerMgr
    {
        [Serializable]
        private class LayerRec
        {
            public bool m_Visible = true;
            public bool m_Locked = false;
            public bool m_HasData = false;
        }

        private Dictionary<int, LayerRec> m_Layers = new Dictionary<int, LayerRec>();

        public LayerMgr()
        {
        }

        public LayerMgr(LayerMgr copyFrom)
        {
            foreach (KeyValuePair<int, LayerRec> kv in copyFrom.m_Layers)
            {
                LayerRec r = new LayerRec();
                r.m_Visible = kv.Value.m_Visible;
                r.m_Locked = kv.Value.m_Locked;
                r.m_HasData = kv.Value.m_HasData;
                m_Layers[kv.Key] = r;
            }
        }

        private LayerRec Rec(int layer)
        {
            LayerRec r;
            if (!m_Layers.TryGetValue(layer, out r))
            {
                r = new LayerRec();
                m_Layers[layer] = r;
            }
            return r;
        }

        /// <summary>
        /// Registers the entity's layer as holding data.
        /// </summary>
        public void Add(Entity e)
        {
            Rec(e.GetLayer()).m_HasData = true;
        }

        /// <summary>
        /// True when the layer is shown.
        /// </summary>
        public bool GetLayerState(int layer)
        {
            LayerRec r;
            return !m_Layers.TryGetValue(layer, out r) || r.m_Visible;
        }

        public void SetLayerState(int layer, bool visible)
        {
            Rec(layer).m_Visible = visible;
        }

        public bool GetLocked(int layer)
        {
            LayerRec r;
            return m_Layers.TryGetValue(layer, out r) && r.m_Locked;
        }

        public void SetLocked(int layer, bool locked)
        {
            Rec(layer).m_Locked = locked;
        }

        public bool GetLayerHasData(int layer)
        {
            LayerRec r;
            return m_Layers.TryGetValue(layer, out r) && r.m_HasData;
        }
    }
}
