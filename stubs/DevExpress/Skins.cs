// Stands in for DevExpress.Skins: the skin manager that the program registers skin assemblies with and whose form
// skinning it switches on. Skins are not drawn here; the registrations and switches are kept.
using System.Collections.Generic;
using System.Reflection;

namespace DevExpress.Skins
{
    public class SkinManager
    {
        public static SkinManager Default { get; } = new SkinManager();

        internal static bool FormSkinsEnabled, FormSkinsIfNotVista, MdiFormSkinsEnabled;
        internal readonly List<Assembly> Assemblies = new List<Assembly>();

        /// <summary>Adds an assembly of skins (once).</summary>
        public void RegisterAssembly(Assembly assembly)
        {
            if (assembly != null && !Assemblies.Contains(assembly)) Assemblies.Add(assembly);
        }

        public static void EnableFormSkins() => FormSkinsEnabled = true;
        public static void EnableFormSkinsIfNotVista() => FormSkinsIfNotVista = true;
        public static void EnableMdiFormSkins() => MdiFormSkinsEnabled = true;
    }
}
