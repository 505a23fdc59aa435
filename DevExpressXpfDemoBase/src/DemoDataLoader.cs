/*
 * Loads the description of one product demo from a demo assembly and DemoData metadata into
 * display properties, a group list and a per-group module map. The private constructor picks the
 * platform flag from the hosting mode and reads the product ID from an assembly attribute.
 * LoadCore then resolves the product, platform, demo and its special data through Linker. It turns
 * each module visible on the current platform into a DemoDescription with its resolved type and
 * group. DemoDescription is the item type that the navigator's template selector recognizes.
 */
namespace DevExpress.Xpf.DemoBase {
    using System;
    using System.Collections.Generic;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Interop;
    using System.Windows.Media;
    using DevExpress.DemoData;
    using DevExpress.DemoData.Helpers;
    using DevExpress.Xpf.DemoBase.Helpers;
    using DemoDataClasses = DevExpress.DemoData.DataClasses;
    using Core.Serialization;
    using System.Reflection;
    using System.Windows.Resources;
    using DevExpress.Xpf.DemoBase.DemoBase;

    public partial class DemoDataLoader {
        /// <summary>
        /// ReadAttributes reads DemoAssembly, so the assignment must come before it; with a null
        /// assembly, ProductID stays null.
        /// </summary>
        private DemoDataLoader(Assembly demoAssembly) {
            this.SetVisibility();
            this.DemoAssembly = demoAssembly;
            this.ReadAttributes();
        }
        public DemoDataClasses.XpfPlatformSupport Visibility { get; private set; }
        public Assembly DemoAssembly { get; private set; }
        public string ProductID { get; private set; }
        public DemoDataClasses.Product Product { get; private set; }
        public DemoDataClasses.Platform Platform { get; private set; }
        public DemoDataClasses.XpfDemo Demo { get; private set; }
        public DemoDataClasses.XpfDemoSpecialData DemoData { get; private set; }
        public GeneralizedUri ProductLogo { get; private set; }
        public string ProductVideoLink { get; private set; }
        public string ProductDocumentationLink { get; private set; }
        public string ProductTitle { get; private set; }
        public GeneralizedUri ProductSimpleLogo { get; private set; }
        public GeneralizedUri PlatformLogo { get; private set; }
        public string WindowCaption { get; private set; }
        public List<GroupDescription> Groups { get; private set; }
        public Dictionary<GroupDescription, List<DemoDescription>> Modules { get; private set; }
        /// <summary>
        /// Rebuilds Groups and Modules from scratch on each call, and needs ProductID already read,
        /// since every later lookup starts from Linker.GetProduct.
        /// </summary>
        void LoadCore() {
            this.Groups = new List<GroupDescription>();
            this.Modules = new Dictionary<GroupDescription, List<DemoDescription>>();

            this.Product = Linker.GetProduct(ProductID);
            this.Platform = Linker.GetPlatform(Product);
            // Only the first demo listed for the product is used.
            this.Demo = (DemoDataClasses.XpfDemo)Linker.GetDemos(Product)[0];
            this.DemoData = (DemoDataClasses.XpfDemoSpecialData)Linker.GetSpecialData(Demo);
            this.ProductLogo = Linker.GetProductImage(Product, DemoDataClasses.DataNodeImageType.MainControl).PrepareToCreate<ImageSource>();
            this.ProductVideoLink = Linker.GetProductVideoLink(Product);
            this.ProductDocumentationLink = Linker.GetProductDocumentationLink(Product);
            this.ProductTitle = Linker.GetProcessedString(Platform, Product.Title);
            this.ProductSimpleLogo = Linker.GetProductImage(Product, DemoDataClasses.DataNodeImageType.Logo).PrepareToCreate<ImageSource>();
            this.PlatformLogo = Linker.GetPlatformImage(Platform, DemoDataClasses.DataNodeImageType.Logo).PrepareToCreate<ImageSource>();
            this.WindowCaption = Linker.GetProcessedString(Product, Demo.WindowCaption);

            // Module types and groups are looked up in both the demo assembly and this library's
            // assembly.
            var assemblies = new Assembly[] { DemoAssembly, typeof(DemoDataLoader).Assembly };

            foreach(var module in DemoData.Modules) {
                // Visibility values are bit flags, and a module is kept only if it shares a flag
                // with the current host. For example, a module marked only for the browser is
                // skipped in a desktop run, because the AND yields 0.
                if ((module.Visibility & Visibility) == 0) continue;
                var title = Linker.GetProcessedString(Product, module.Title);
                var shortDescription = Linker.GetProcessedString(Product, module.ShortDescription);
                var description = Linker.GetProcessedString(Product, module.Description);
                // Keeps only DemoModuleLink entries that share a flag with the current host and
                // pass LinkHelper.IsLinkAllowed; other link objects are dropped.
                var links = module.Links.Filter<object>(linkObject => linkObject is DemoDataClasses.DemoModuleLink && (((DemoDataClasses.DemoModuleLink)linkObject).Visibility & Visibility) != 0 && LinkHelper.IsLinkAllowed(((DemoDataClasses.DemoModuleLink)linkObject)));
                var image = Linker.GetDemoSubnodeImage(Demo, module, DemoDataClasses.DataNodeImageType.TransparentImage).PrepareToCreate<ImageSource>();
                var moduleDescription = new DemoDescription() { Title = title, ShortDescription = shortDescription, Description = description, Links = links, Image = image };
                // IsNew, IsUpdated, IsHighlighted and SupportsRightToLeft are per-platform flags
                // as well, so each one is true only for the current host.
                moduleDescription.IsNew = (module.IsNew & Visibility) != 0;
                moduleDescription.IsUpdated = (module.IsUpdated & Visibility) != 0;
                moduleDescription.IsHighlighted = (module.IsHighlighted & Visibility) != 0;
                Type type = DemoDataClasses.Namespace.GetType(module.Type, DemoData.Namespaces, assemblies);
                // An unresolved type or group aborts the whole load with an exception; the module
                // is not skipped.
                if (type == null) throw new Exception(string.Format("DemoModule *{0}* not found", module.Type));
                moduleDescription.ModuleType = type;
                moduleDescription.SupportsRightToLeft = (module.SupportsRightToLeft & Visibility) != 0;
                var group = (GroupDescription)DemoDataClasses.Namespace.GetStatic(module.Group, DemoData.Namespaces, assemblies);
                if (group == null)
                    throw new Exception(string.Format("GroupDescription *{0}* not found", module.Group));
                moduleDescription.ModuleGroup = group;
                // Groups records each group once, in first-seen order. Groups are keyed by
                // instance, since GroupDescription keeps default equality. Modules A (G1), B (G2)
                // and C (G1) give Groups [G1, G2] and Modules[G1] = [A, C].
                if (!Modules.ContainsKey(moduleDescription.ModuleGroup)) {
                    Groups.Add(moduleDescription.ModuleGroup);
                    Modules.Add(moduleDescription.ModuleGroup, new List<DemoDescription>());
                }
                Modules[moduleDescription.ModuleGroup].Add(moduleDescription);
            }
        }
        void ReadAttributes() {
            if(this.DemoAssembly == null) return;
            var attributes = DemoAssembly.GetCustomAttributes(false);
            foreach(var attribute in attributes) {
                // Only ProductIDAttribute matters here; when none is present, ProductID stays
                // null.
                if(attribute is ProductIDAttribute) ProductID = ((ProductIDAttribute)attribute).ProductID;
            }
        }
        void SetVisibility() {
            // Browser hosting selects the Browser flag and any other host the Winforms flag;
            // LoadCore filters every module and link against this value.
            Visibility = BrowserInteropHelper.IsBrowserHosted ? DemoDataClasses.XpfPlatformSupport.Browser : DemoDataClasses.XpfPlatformSupport.Winforms;
        }
    }
    [AttributeUsage(AttributeTargets.Assembly)]
    public class ProductIDAttribute : Attribute {
        public ProductIDAttribute(string productID) {
            ProductID = productID;
        }
        public string ProductID { get; private set; }
    }
    public class GroupDescription {
        /// <summary>
        /// Only code inside this assembly can mark a group as InDemoBase; the public constructor
        /// always passes false.
        /// </summary>
        internal GroupDescription(string title, bool inDemoBase) {
            Title = title;
            InDemoBase = inDemoBase;
        }
        public GroupDescription(string title)
            : this(title, false) {
        }
        public bool InDemoBase { get; private set; }
        public string Title { get; private set; }
        /// <summary>
        /// A shared group instance flagged InDemoBase; because groups are compared by reference,
        /// only modules that resolve to this same object end up in one group.
        /// </summary>
        public static GroupDescription NewAndHighlighted = new GroupDescription("Highlighted Features", true);
    }
    /// <summary>
    /// LoadCore fills one of these for each visible module: ModuleType is the resolved module
    /// class, and ModuleGroup is the key it is filed under in Modules.
    /// </summary>
    public class DemoDescription {
        public string Title { get; set; }
        public string ShortDescription { get; set; }
        public GeneralizedUri Image { get; set; }
        public bool IsNew { get; set; }
        public bool IsUpdated { get; set; }
        public bool SupportsRightToLeft { get; set; }
        public string Description { get; set; }
        public List<object> Links { get; set; }
        public Type ModuleType { get; set; }
        public GroupDescription ModuleGroup { get; set; }
        public bool IsHighlighted { get; set; }
    }
}
