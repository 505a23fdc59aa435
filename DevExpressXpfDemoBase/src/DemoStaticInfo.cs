/*
 * Holds the fixed catalogue data for one demo product, copied once from a DemoDataLoader in the
 * constructor: assembly, product and platform data, logos, links and grouped module lists.
 * LoadDemoList flattens the groups into DemoDescriptions, which holds demos only, and
 * GroupsAndDemos, which lists each group followed by its demos. The lookup and navigation methods
 * search DemoDescriptions. CreateDemoModule instantiates a module from a description's type. Under
 * browser hosting or ClickOnce, demo-center navigation links are also built.
 */
using System;
using System.Windows;
using DevExpress.Xpf.DemoBase.DemoBase;
using System.Windows.Media;
using System.Collections.Generic;
using DevExpress.Xpf.DemoBase.Helpers;
using DevExpress.DemoData.Helpers;
using System.Reflection;
using System.Windows.Interop;
using System.Collections;
using DevExpress.DemoData.DataClasses;

namespace DevExpress.Xpf.DemoBase{
    public class DemoStaticInfo : DemoStaticInfoBase {
        public static readonly DependencyProperty ProductIDProperty;
        public static readonly DependencyProperty DemoListProperty;
        /// <summary>
        /// Path prefix put after the root URL when running browser-hosted.
        /// </summary>
        const string slAndXbapSysString = "#";
        /// <summary>
        /// ClickOnce prefix, filled with the platform link and the ClickOnce application name; for
        /// example "wpf" and "Demos" give "wpf/Demos.application?&amp;".
        /// </summary>
        const string coSysString = "{0}/{1}.application?&";
        Assembly demoAssembly;
        DevExpress.DemoData.DataClasses.Platform platform;
        DevExpress.DemoData.DataClasses.Product product;
        DevExpress.DemoData.DataClasses.XpfDemo demo;
        DevExpress.DemoData.DataClasses.XpfDemoSpecialData demoData;
        /// <summary>
        /// Maps each group to its demos; the constructor replaces this initial dictionary with the
        /// loader's, which must hold a key for every group or LoadDemoList throws
        /// KeyNotFoundException.
        /// </summary>
        internal Dictionary<GroupDescription, List<DemoDescription>> demos = new Dictionary<GroupDescription, List<DemoDescription>>();
        /// <summary>
        /// Group order here sets the order of both flat lists built by LoadDemoList.
        /// </summary>
        internal List<GroupDescription> groups;
        public bool EnableLinkToDemocenter;
        static DemoStaticInfo() {
            Type ownerType = typeof(DemoStaticInfo);
            ProductIDProperty = DependencyProperty.Register("ProductID", typeof(string), ownerType, new PropertyMetadata(null));
            DemoListProperty = DependencyProperty.Register("DemoList", typeof(IList), ownerType, new PropertyMetadata(null));
        }
        public DemoStaticInfo(DemoDataLoader demoDataLoader){
            demoAssembly = demoDataLoader.DemoAssembly;
            Visibility = demoDataLoader.Visibility;
            ProductID = demoDataLoader.ProductID;
            product = demoDataLoader.Product;
            platform = demoDataLoader.Platform;
            demo = demoDataLoader.Demo;
            demoData = demoDataLoader.DemoData;
            ProductLogo = demoDataLoader.ProductLogo.Create<ImageSource>();
            ProductVideoLink = demoDataLoader.ProductVideoLink;
            ProductDocumentationLink = demoDataLoader.ProductDocumentationLink;
            ProductTitle = demoDataLoader.ProductTitle;
            ProductSimpleLogo = demoDataLoader.ProductSimpleLogo.Create<ImageSource>();
            PlatformLogo = demoDataLoader.PlatformLogo.Create<ImageSource>();
            PlatformTitle = platform.ControlsListTitle;
            // Demo-center links are set only in these two hosting modes; browser hosting wins if
            // both are true.
            if (BrowserInteropHelper.IsBrowserHosted || DemoHelper.IsClickOnce) {
                string sys = BrowserInteropHelper.IsBrowserHosted ? slAndXbapSysString : string.Format(coSysString, platform.Link, DevExpress.DemoData.Loader.Settings.ClickOnceApplilcationName);
                DemoCenterHomeLink = BrowserHelper.RootUrl + sys;
                // Spaces become underscores, so platform "My Platform" and product "Grid Control"
                // give root + prefix + "My_Platform/Grid_Control".
                string platformPath = platform.Title.Replace(' ', '_');
                string productPath = ProductTitle.Replace(' ', '_');
                DemoCenterPlatformLink = BrowserHelper.RootUrl + sys + platformPath;
                DemoCenterProductLink = BrowserHelper.RootUrl + sys + platformPath + "/" + productPath;
            }
            groups = demoDataLoader.Groups;
            demos = demoDataLoader.Modules;
            // Must run after groups and demos are assigned above.
            LoadDemoList();
            CodeLanguage = DemoHelper.GetDemoLanguage(DemoAssembly);
        }
        public DevExpress.DemoData.DataClasses.XpfPlatformSupport Visibility { get; private set; }
        public override Assembly DemoAssembly {
            get { return demoAssembly; }
        }
        public string ProductID {
            get { return (string)GetValue(ProductIDProperty); }
            set { SetValue(ProductIDProperty, value); }
        }
        public override int GetDemoDescriptionIndex(DemoDescription demo) {
            if(demo == null) return -1;
            // Linear search by reference equality; returns -1 for null or for a description not in
            // the list.
            for(int i = 0; i < DemoDescriptions.Count; i++) {
                if(DemoDescriptions[i] == demo)
                    return i;
            }
            return -1;
        }
        public override DemoDescription GetDemoDescriptionByTitle(string title) {
            foreach(var demoDescription in DemoDescriptions) {
                // First case-insensitive, culture-invariant title match wins; null when nothing
                // matches.
                if(string.Compare(demoDescription.Title, title, StringComparison.InvariantCultureIgnoreCase) == 0)
                    return demoDescription;
            }
            return null;
        }
        public override DemoDescription GetDemoDescriptionByType(Type demoModuleType) {
            // Requires the exact type; a subclass of ModuleType does not match.
            foreach(var demoDescription in DemoDescriptions) {
                if(demoDescription.ModuleType == demoModuleType)
                    return demoDescription;
            }
            return null;
        }
        public override DemoDescription GetNextDemoDescription(DemoDescription demo) {
            // Wraps from the last demo to the first; an unknown demo gives index -1, so the first
            // is returned. An empty list throws DivideByZeroException.
            return DemoDescriptions[(GetDemoDescriptionIndex(demo) + 1) % DemoDescriptions.Count];
        }
        public override DemoDescription GetPrevDemoDescription(DemoDescription demo) {
            // Adding Count before subtracting keeps the dividend non-negative: with 5 demos, index
            // 0 gives (0+5-1)%5 = 4, the last; an unknown demo (-1) gives 3.
            return DemoDescriptions[(GetDemoDescriptionIndex(demo) + DemoDescriptions.Count - 1) % DemoDescriptions.Count];
        }
        void LoadDemoList() {
            List<DemoDescription> demoDescriptionList = new List<DemoDescription>();
            List<object> groupsAndDemos = new List<object>();
            foreach(GroupDescription group in groups) {
                groupsAndDemos.Add(group);
                List<DemoDescription> groupDemos = demos[group];
                demoDescriptionList.AddRange(groupDemos);
                groupsAndDemos.AddRange(groupDemos);
            }
            DemoDescriptions = demoDescriptionList;
            GroupsAndDemos = groupsAndDemos;
        }
        public override object CreateDemoModule(DemoDescription demoDescription) {
            // ModuleType needs a public parameterless constructor and must derive from DemoModule;
            // failures propagate to the caller, where AppearDemo catches them.
            DemoModule demoModule = (DemoModule)Activator.CreateInstance(demoDescription.ModuleType);
            demoModule.DemoModuleControl.Description = demoDescription.Description;
            demoModule.DemoModuleControl.Links = demoDescription.Links;
            // NaN sizes mean automatic sizing, and infinite maximums lift any limits, so the
            // module sizes to its host.
            demoModule.Width = demoModule.Height = double.NaN;
            demoModule.MaxWidth = demoModule.MaxHeight = double.PositiveInfinity;
            return demoModule;
        }
    }
}
