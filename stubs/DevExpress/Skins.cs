// Stand-in for DevExpress.Skins (DevExpress WinForms): the skin registry. The stand-in draws no skins, so
// registering a skin assembly does nothing.
using System.Reflection;

namespace DevExpress.Skins
{
    public class SkinManager
    {
        public static SkinManager Default { get; } = new SkinManager();

        public void RegisterAssembly(Assembly assembly) { }
    }
}
