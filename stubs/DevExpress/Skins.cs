// Stand-in for DevExpress.Skins (DevExpress WinForms): the skin registry, which only records the assemblies.
using System.Collections.Generic;
using System.Reflection;

namespace DevExpress.Skins
{
    public class SkinManager
    {
        public static SkinManager Default { get; } = new SkinManager();

        internal readonly List<Assembly> Assemblies = new List<Assembly>();

        public void RegisterAssembly(Assembly assembly)
        {
            if (!Assemblies.Contains(assembly)) Assemblies.Add(assembly);
        }
    }
}
