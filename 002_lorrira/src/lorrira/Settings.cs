using System;

namespace lorrira
{
    /// <summary>
    /// The drawing's current settings: its name and the colour and layer new entities get.
    /// </summary>
    [Serializable]
    public class Settings
    {
        public string m_DrawingName = "";
        public int m_Color = 1;
        public int m_Layer = 1;
    }

    /// <summary>
    /// System flags. m_ForceExplode makes inserts explode even when their definition is marked
    /// not to.
    /// </summary>
    [Serializable]
    public class SystemSettings
    {
        public bool m_ForceExplode = false;
    }
}
