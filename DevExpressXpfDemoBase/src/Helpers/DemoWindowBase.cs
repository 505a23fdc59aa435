/*
 * Gives demo windows their look from an embedded XAML resource dictionary. The constructor parses
 * the dictionary and fills five named `Image` resources with pictures from this assembly. It then
 * applies the dictionary's "DemoWindow" style.
 */
using System;
using System.Windows;
using DevExpress.Xpf.Core;
using DevExpress.DemoData.Helpers;
using System.Windows.Controls;
using DevExpress.Utils;
using System.Reflection;
using System.IO.IsolatedStorage;
using DevExpress.Utils.Helpers;
using DevExpress.Data.Helpers;
using System.IO;
using System.Windows.Markup;

namespace DevExpress.Xpf.DemoBase.Helpers
{
    public class DemoWindowBase : DXWindow
    {
        public DemoWindowBase()
        {
            Type type = typeof(DemoWindowBase);
            Stream xaml = AssemblyHelper.GetEmbeddedResourceStream(type.Assembly, "Helpers/Themes/DemoWindowBase.xaml", false);
            ParserContext context = new ParserContext();
            // Maps the "local" XAML prefix to this class's namespace and assembly so the embedded
            // markup can refer to types defined here.
            context.XmlnsDictionary.Add("local", "clr-namespace:" + type.Namespace + ";assembly=" + type.Assembly.GetName().Name);
            var res = (ResourceDictionary)XamlReader.Load(xaml, context);
            // If nothing was parsed, the window keeps its default style and no images are set.
            if (res == null)
                return;
            ((Image)res["BackgroundImage"]).Source = ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(DemoWindowBase).Assembly, "Helpers/Images/DemoWindowBase/Background.jpg"));
            ((Image)res["MinimizeButtonImage"]).Source = ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(DemoWindowBase).Assembly, "Helpers/Images/DemoWindowBase/Minimize.png"));
            ((Image)res["RestoreButtonImage"]).Source = ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(DemoWindowBase).Assembly, "Helpers/Images/DemoWindowBase/Restore.png"));
            ((Image)res["MaximizeButtonImage"]).Source = ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(DemoWindowBase).Assembly, "Helpers/Images/DemoWindowBase/Maximize.png"));
            ((Image)res["CloseButtonImage"]).Source = ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(DemoWindowBase).Assembly, "Helpers/Images/DemoWindowBase/Close.png"));
            // Applied only after all images have sources, so the style takes effect with its
            // images already filled in.
            Style = (Style)res["DemoWindow"];
        }
    }
}
