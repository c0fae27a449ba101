// Stands in for DevExpress.Skins: the skin manager that the program registers skin assemblies with and whose form
// skinning it switches on. Skins are not drawn here, so the calls do nothing.
using System.Reflection;

namespace DevExpress.Skins
{
    public class SkinManager
    {
        public static SkinManager Default { get; } = new SkinManager();

        public void RegisterAssembly(Assembly assembly) { }
        public static void EnableFormSkins() { }
        public static void EnableFormSkinsIfNotVista() { }
        public static void EnableMdiFormSkins() { }
    }
}
