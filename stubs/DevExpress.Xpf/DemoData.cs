// Stand-in for DevExpress.DemoData (the DevExpress demo catalogue library: products, platforms,
// demos and their modules, plus image/link helpers), not served by any registry. Only the members
// that DevExpress.Xpf.DemoBase calls; the catalogue starts empty and is filled by the host,
// and its nodes carry no images.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Interop;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using DevExpress.DemoData.DataClasses;

namespace DevExpress.DemoData.DataClasses {
    /// <summary>Hosts a catalogue entry is meant for; tested with bitwise AND.</summary>
    [Flags]
    public enum XpfPlatformSupport { None = 0, Winforms = 1, Browser = 2, All = Winforms | Browser }
    public enum DataNodeImageType { Logo, MainControl, TransparentImage }
    /// <summary>A catalogue node: a title. The nodes of this stand-in carry no images.</summary>
    public abstract class DataNode {
        public string Title { get; set; }
    }
    public class Platform : DataNode {
        public Platform() { Products = new List<Product>(); }
        public string Link { get; set; }
        public string ControlsListTitle { get; set; }
        public List<Product> Products { get; private set; }
    }
    public class Product : DataNode {
        public Product() { Demos = new List<object>(); }
        public string ID { get; set; }
        public Platform Platform { get; set; }
        public string VideoLink { get; set; }
        public string DocumentationLink { get; set; }
        public List<object> Demos { get; private set; }
    }
    public class XpfDemo : DataNode {
        public string WindowCaption { get; set; }
        public object SpecialData { get; set; }
    }
    public class XpfDemoSpecialData {
        public XpfDemoSpecialData() {
            Modules = new List<XpfDemoModule>();
            Namespaces = new List<string>();
        }
        public List<XpfDemoModule> Modules { get; private set; }
        /// <summary>Namespaces tried, in order, for module type names and group names that are not full names.</summary>
        public List<string> Namespaces { get; private set; }
    }
    public class XpfDemoModule : DataNode {
        public XpfDemoModule() { Links = new List<object>(); }
        /// <summary>Module type name, full or relative to one of the demo's namespaces.</summary>
        public string Type { get; set; }
        /// <summary>"TypeName.StaticMember" naming the module's GroupDescription.</summary>
        public string Group { get; set; }
        public string ShortDescription { get; set; }
        public string Description { get; set; }
        public IList Links { get; private set; }
        public XpfPlatformSupport Visibility { get; set; }
        public XpfPlatformSupport IsNew { get; set; }
        public XpfPlatformSupport IsUpdated { get; set; }
        public XpfPlatformSupport IsHighlighted { get; set; }
        public XpfPlatformSupport SupportsRightToLeft { get; set; }
    }
    public class DemoModuleLink {
        public string Title { get; set; }
        public string Url { get; set; }
        public string LinkType { get; set; }
        public XpfPlatformSupport Visibility { get; set; }
    }
    /// <summary>Resolves catalogue names against a list of namespaces and assemblies.</summary>
    public static class Namespace {
        /// <summary>The first type found, trying the name as given and then under each namespace, in each assembly.</summary>
        public static Type GetType(string name, IEnumerable<string> namespaces, Assembly[] assemblies) {
            if(string.IsNullOrEmpty(name)) return null;
            foreach(string candidate in GetCandidates(name, namespaces)) {
                foreach(Assembly assembly in assemblies) {
                    Type type = assembly == null ? null : assembly.GetType(candidate, false);
                    if(type != null) return type;
                }
            }
            return null;
        }
        /// <summary>Value of the public static field or property named after the last dot of name; null when not found.</summary>
        public static object GetStatic(string name, IEnumerable<string> namespaces, Assembly[] assemblies) {
            if(string.IsNullOrEmpty(name)) return null;
            int dot = name.LastIndexOf('.');
            if(dot <= 0) return null;
            Type type = GetType(name.Substring(0, dot), namespaces, assemblies);
            if(type == null) return null;
            string member = name.Substring(dot + 1);
            FieldInfo field = type.GetField(member, BindingFlags.Public | BindingFlags.Static);
            if(field != null) return field.GetValue(null);
            PropertyInfo property = type.GetProperty(member, BindingFlags.Public | BindingFlags.Static);
            return property == null ? null : property.GetValue(null, null);
        }
        static IEnumerable<string> GetCandidates(string name, IEnumerable<string> namespaces) {
            yield return name;
            if(namespaces == null) yield break;
            foreach(string ns in namespaces) {
                if(!string.IsNullOrEmpty(ns)) yield return ns + "." + name;
            }
        }
    }
}
namespace DevExpress.DemoData {
    /// <summary>Looks things up in the catalogue (Platforms), which the host application fills.</summary>
    public static class Linker {
        static readonly List<Platform> platforms = new List<Platform>();
        public static List<Platform> Platforms { get { return platforms; } }
        public static Product GetProduct(string productID) {
            foreach(Platform platform in platforms) {
                foreach(Product product in platform.Products) {
                    if(string.Equals(product.ID, productID, StringComparison.OrdinalIgnoreCase)) return product;
                }
            }
            throw new ArgumentException(string.Format("Product *{0}* is not in the demo catalogue.", productID), "productID");
        }
        public static Platform GetPlatform(Product product) { return product.Platform; }
        public static IList GetDemos(Product product) { return product.Demos; }
        public static object GetSpecialData(XpfDemo demo) { return demo.SpecialData; }
        /// <summary>No image: the catalogue nodes carry none.</summary>
        public static Uri GetProductImage(Product product, DataNodeImageType type) { return null; }
        public static Uri GetPlatformImage(Platform platform, DataNodeImageType type) { return null; }
        public static Uri GetDemoSubnodeImage(XpfDemo demo, XpfDemoModule module, DataNodeImageType type) { return null; }
        public static string GetProductVideoLink(Product product) { return product.VideoLink; }
        public static string GetProductDocumentationLink(Product product) { return product.DocumentationLink; }
        /// <summary>
        /// Replaces %Product% and %Platform% in text with the titles of the node (a product or a
        /// platform) and of its platform. Null text stays null.
        /// </summary>
        public static string GetProcessedString(DataNode node, string text) {
            if(text == null) return null;
            Product product = node as Product;
            Platform platform = product != null ? product.Platform : node as Platform;
            if(product != null) text = text.Replace("%Product%", product.Title);
            if(platform != null) text = text.Replace("%Platform%", platform.Title);
            return text;
        }
    }
}
namespace DevExpress.DemoData.Loader {
    public static class Settings {
        static string clickOnceApplicationName;
        /// <summary>Name of the ClickOnce .application file; defaults to the entry assembly's name.</summary>
        public static string ClickOnceApplilcationName {
            get {
                if(clickOnceApplicationName == null) {
                    Assembly entry = Assembly.GetEntryAssembly();
                    return entry == null ? string.Empty : entry.GetName().Name;
                }
                return clickOnceApplicationName;
            }
            set { clickOnceApplicationName = value; }
        }
    }
}
namespace DevExpress.DemoData.Helpers {
    public static class ImageSourceHelper {
        /// <summary>Bitmap loaded from uri; null for a null uri.</summary>
        public static ImageSource GetImageSource(Uri uri) {
            if(uri == null) return null;
            return new BitmapImage(uri);
        }
    }
    public static class BrowserHelper {
        /// <summary>
        /// Folder address of the running application: the browser-hosted page's folder, or the
        /// ClickOnce deployment's folder; empty when neither.
        /// </summary>
        public static string RootUrl {
            get {
                Uri source = null;
                if(BrowserInteropHelper.IsBrowserHosted)
                    source = BrowserInteropHelper.Source;
                else if(System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed)
                    source = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri
                        ?? System.Deployment.Application.ApplicationDeployment.CurrentDeployment.UpdateLocation;
                if(source == null) return string.Empty;
                string url = source.GetLeftPart(UriPartial.Path);
                return url.Substring(0, url.LastIndexOf('/') + 1);
            }
        }
    }
    public static class LinkHelper {
        /// <summary>
        /// A link is shown only when it has an address; a browser-hosted demo shows only web
        /// (http/https) addresses, since it cannot start local programs.
        /// </summary>
        public static bool IsLinkAllowed(DemoModuleLink link) {
            if(link == null || string.IsNullOrEmpty(link.Url)) return false;
            if(!BrowserInteropHelper.IsBrowserHosted) return true;
            return link.Url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) || link.Url.StartsWith("https://", StringComparison.OrdinalIgnoreCase);
        }
    }
}
namespace DevExpress.Xpf.DemoBase.DataClasses {
    // The sample records come with DevExpress.DemoData, in this namespace of DemoBase.
    /// <summary>Employee record read from the Employees XML by EmployeesData.</summary>
    public class Employee {
    }
    public class Movie {
        public int ID { get; set; }
        public string Name { get; set; }
        public DateTime OrderDate { get; set; }
        public decimal Price { get; set; }
        public int Quantity { get; set; }
        public string Preview { get; set; }
    }
    public class Order {
        public int ID { get; set; }
        public string Name { get; set; }
        public DateTime OrderDate { get; set; }
        public decimal Price { get; set; }
        public int Quantity { get; set; }
        public string Preview { get; set; }
    }
}
