using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class XamlReaderHelper {
        /// <summary>Builds the template's root object; null for no template or a root of another type.</summary>
        public static T CreateObjectFromTemplate<T>(DataTemplate template) where T : class {
            if(template == null) return null;
            return template.LoadContent() as T;
        }
    }
}
