/*
 * Wires the demo shell's static parts together into a chain of load events. Run stores the startup
 * object, calls the demo assembly's InitDemo and builds the main control. When that control loads,
 * the demo data is loaded and the static, valuable and visual info objects and the toolbar are
 * created; when the toolbar loads, the navigator and theme control follow and the starting demo is
 * requested. A switch goes through LoadDemo: the current demo may veto it, then input and toolbar
 * are disabled and the main control is told the demo is gone before the parked description is
 * loaded. All state lives in static fields and the shared Parts container, so every caller works
 * on one set of parts.
 */
namespace DevExpress.Xpf.DemoBase.DemoBase
{
    using DevExpress.Xpf.DemoBase.DemoInterface;
    using DevExpress.Xpf.DemoBase.Helpers;
    using DevExpress.Xpf.DemoBase.Layout;
    using DevExpress.Xpf.Core;
    using System;
    using System.Reflection;
    using System.Windows;
    using System.Windows.Data;
    using System.Windows.Input;

    public abstract class DemoBasePartsBase
    {
        static DemoBasePartsBase()
        {
            // Created once, when the type is first used; every part below is stored in and read
            // from this shared container.
            Parts = DemoBasePartsContainer.Create();
        }

        public static DemoBasePartsContainer Parts { get; private set; }
    }

    public abstract partial class DemoBaseParts : DemoBasePartsBase
    {
        static DemoBaseParts()
        {
            nextDemoDescription = null;
            // Default for the two- and three-argument Run overloads; the four-argument overload
            // overwrites it, and the new value stays for later calls. It is also passed negated to
            // DemoDataLoader.Load and copied into DemoVisualInfo.
            showOnlyRightPartOfTop = true;

            // Registering the "Demo" theme lets DemoTheme find it by DemoThemeName and makes it
            // part of Theme.Themes, which OnDemoPivotalControlInitialize hands to the theme
            // control.
            Theme.RegisterTheme(new Theme("Demo") { IsStandard = true });
            DefaultTheme = Theme.Office2007Silver;
            DemoThemeName = "Demo";
        }

        public static Theme DemoTheme
        {
            get { return Theme.FindTheme(DemoThemeName); }
        }

        public static Theme DefaultTheme { get; set; }
        public static string DemoThemeName { get; set; }

        /// <summary>
        /// The demo the next load will show. It is set by the start-up index action and by
        /// LoadDemo, and read when the toolbar first loads and each time the main control reports
        /// the old demo gone.
        /// </summary>
        static DemoDescription nextDemoDescription;
        static bool showOnlyRightPartOfTop;

        /// <summary>
        /// Raised after the toolbar has loaded and the navigator and theme control exist, just
        /// before the starting demo is requested.
        /// </summary>
        public static event EventHandler Initialized;

        public static FrameworkElement Run(StartupBase currentStartup, Assembly demoAssembly)
        {
            Action setDemoIndexAction = () =>
            {
                // Picks the start demo from the host bookmark: for example, "Grid_View" becomes
                // the title "Grid View". The current nextDemoDescription, null at first, is passed
                // as the lookup's second argument.
                var demoTitle = UrlToTitle(Parts.DemoStartup.Bookmark);
                nextDemoDescription = Parts.DemoStaticInfo.GetDemoDescriptionByTitle(demoTitle, nextDemoDescription);
            };
            return Run(currentStartup, demoAssembly, setDemoIndexAction);
        }

        public static FrameworkElement Run(StartupBase currentStartup, Assembly demoAssembly, string moduleUrl, bool showOnlyRightPartOfTop)
        {
            DemoBaseParts.showOnlyRightPartOfTop = showOnlyRightPartOfTop;
            return Run(currentStartup, demoAssembly, moduleUrl);
        }

        public static FrameworkElement Run(StartupBase currentStartup, Assembly demoAssembly, string moduleUrl)
        {
            Action setDemoIndexAction = () =>
            {
                // A null or empty module URL starts at the first description in the static list.
                if (String.IsNullOrEmpty(moduleUrl))
                {
                    nextDemoDescription = Parts.DemoStaticInfo.DemoDescriptions[0];
                    return;
                }
                nextDemoDescription = Parts.DemoStaticInfo.GetDemoDescriptionByTitle(UrlToTitle(moduleUrl), nextDemoDescription);
            };
            return Run(currentStartup, demoAssembly, setDemoIndexAction);
        }

        public static FrameworkElement Run(StartupBase currentStartup, Assembly demoAssembly, Action setDemoIndexAction)
        {
            // DemoStartup must be set before CreateDemoMainControl, which reads its MinHeight and
            // MinWidth. The bookmark subscription lets later changes to the host address switch
            // demos.
            Parts.DemoStartup = currentStartup;
            Parts.DemoStartup.BookmarkChanged += OnStartupBookmarkChanged;
            InitDemo(demoAssembly);
            // startupInfo must be assigned before the main control loads, because its ActualLoaded
            // handler reads the assembly and the index action from it.
            startupInfo = new StartupInfo(demoAssembly, setDemoIndexAction);
            // The other parts are created later from the main control's ActualLoaded event, so
            // when Run returns, only DemoStartup and DemoMainControl have been set here.
            CreateDemoMainControl();
            return GetMainControl();
        }

        public static FrameworkElement GetMainControl()
        {
            return Parts.DemoMainControl;
        }

        class StartupInfo
        {
            public StartupInfo(Assembly demoAssembly, Action setDemoIndexAction)
            {
                DemoAssembly = demoAssembly;
                SetDemoIndexAction = setDemoIndexAction;
            }

            public Assembly DemoAssembly { get; private set; }
            public Action SetDemoIndexAction { get; private set; }
        }

        static StartupInfo startupInfo;
        static Action closeAction;

        public static void Close(Action close)
        {
            // Loading a null description ends in OnDemoValuableInfoDemoLoaded, which finds no
            // description and runs this action. Before DemoValuableInfo exists, the action is only
            // stored.
            closeAction = close;
            if (Parts.DemoValuableInfo != null)
            {
                Parts.DemoValuableInfo.LoadDemo(null);
            }
        }

        public static void LoadDemo(DemoDescription demoDescription)
        {
            // Public loads use Direction.Back; the toolbar's previous and next buttons pass Right
            // and Left instead.
            LoadDemo(demoDescription, Direction.Back);
        }

        public static void LoadDemo(string demoName)
        {
            if(Parts.DemoStaticInfo == null)
                return;
            DemoDescription demoDescription = Parts.DemoStaticInfo.GetDemoDescriptionByTitle(demoName, null);
            // Comparing with the loaded demo keeps the bookmark that OnDemoMainControlDemoCame
            // writes after every load from reloading the same demo.
            if(demoDescription != Parts.DemoValuableInfo.DemoDescription)
                LoadDemo(demoDescription);
        }

        static void LoadDemo(DemoDescription demoDescription, Direction goneDirection)
        {
            // The current demo can veto the switch, and then nothing changes.
            if (!Parts.DemoValuableInfo.CanLeave())
                return;
            // Input to the shell stays off until OnDemoValuableInfoDemoLoaded turns it back on
            // after the new demo has loaded.
            Parts.DemoMainControl.IsHitTestVisible = false;

            // The target is parked here because the actual load happens only when the main control
            // raises DemoGone and OnDemoMainControlDemoGone runs.
            nextDemoDescription = demoDescription;
            GoneDemo(goneDirection);
        }

        static void GoneDemo(Direction direction)
        {
            // The toolbar stays disabled until OnDemoMainControlDemoCame enables it again.
            Parts.DemoToolbarControl.DisableAllItems();
            Parts.DemoVisualInfo.IsThemeSelectorShown = false;
            Parts.DemoMainControl.GoneDemo(direction);
        }

        public static void ShowNavigationPage()
        {
            // Opening the navigator is refused too while the current demo cannot be left.
            if (!Parts.DemoValuableInfo.CanLeave())
                return;
            Parts.DemoNavigatorControl.IsNavigatorVisible = true;
        }

        public static void HideNavigationPage()
        {
            Parts.DemoNavigatorControl.IsNavigatorVisible = false;
        }

        public static void SelectTheme(Theme theme)
        {
            if (!Parts.DemoValuableInfo.CanLeave())
                return;
            Parts.DemoPivotalControl.SelectTheme(theme);
        }

        static void InitDemo(Assembly demoAssembly)
        {
            Type startupType = DemoHelper.GetStartup(demoAssembly);
            // The startup type must have exactly one public static method named InitDemo that
            // takes no parameters, or the lookup or Invoke fails.
            MethodInfo initDemoMethod = startupType.GetMethod("InitDemo", BindingFlags.Static | BindingFlags.Public);
            initDemoMethod.Invoke(null, new object[] { });
        }

        static void OnDemoMainControlDemoGone(object sender, EventArgs e)
        {
            // Second half of a switch begun in LoadDemo: the old demo is gone, so the parked
            // description is loaded now.
            Parts.DemoValuableInfo.LoadDemo(nextDemoDescription);
        }
        #region DemoMainControl

        static void OnDemoMainControlActualLoaded(object sender, EventArgs e)
        {
            // The loader gets the inverse of showOnlyRightPartOfTop, so with the default true it
            // receives false.
            DemoDataLoader.Load(startupInfo.DemoAssembly, OnDataLoaded, !showOnlyRightPartOfTop);
        }

        static void OnDataLoaded(DemoDataLoader demoDataLoader)
        {
            Parts.DemoStartup.Title = demoDataLoader.WindowCaption;
            // Order matters: the index action reads DemoStaticInfo, and CreateDemoToolbarControl
            // reads DemoValuableInfo for CanLeave and its bindings, so both must exist first.
            CreateDemoStaticInfo(demoDataLoader);
            if (startupInfo.SetDemoIndexAction != null)
                startupInfo.SetDemoIndexAction();
            CreateDemoValuableInfo();
            CreateDemoVisualInfo();
            CreateDemoToolbarControl();
        }

        static void OnDemoMainControlDemoCame(object sender, EventArgs e)
        {
            // The title goes back to the host as a bookmark, so "Grid View" becomes "Grid_View".
            // The BookmarkChanged that follows reaches LoadDemo(string), which finds the same demo
            // and does nothing.
            Parts.DemoStartup.Bookmark = TitleToUrl(Parts.DemoValuableInfo.DemoDescription.Title);
            Parts.DemoStartup.SaveNavigationHistory = true;
            Parts.DemoValuableInfo.RaiseDemoAppear();
            // Re-enables the items that GoneDemo or CreateDemoToolbarControl disabled, now that a
            // demo is shown.
            Parts.DemoToolbarControl.EnableAllItems();
        }

        #endregion
        #region ToolbarControl

        static void OnDemoToolbarControlActualLoaded(object sender, EventArgs e)
        {
            // Handlers on DemoValuableInfo write the navigator's SelectedValue, so the navigator
            // is created before the starting demo is requested.
            CreateDemoNavigatorControl();
            CreateDemoPivotalControl();
            RaiseInitialized();
            // The first load bypasses LoadDemo, so there is no CanLeave check and no DemoGone
            // step; the description is the one chosen by the start-up index action.
            Parts.DemoValuableInfo.LoadDemo(nextDemoDescription);
        }

        static void RaiseInitialized()
        {
            if (Initialized != null)
                Initialized(typeof(DemoBaseParts), EventArgs.Empty);
        }

        static void OnDemoVisualInfoIsThemeSelectorShownChanged(object sender, EventArgs e)
        {
            // The about page and the theme selector are kept apart: opening the selector closes
            // about.
            if (Parts.DemoVisualInfo.IsThemeSelectorShown)
                Parts.DemoValuableInfo.IsAboutShown = false;
        }

        static void OnDemoValuableInfoDemoLoaded(object sender, EventArgs e)
        {
            if(Parts.DemoValuableInfo.DemoDescription == null)
            {
                // Close loads a null description, which lands here and runs the stored close
                // action instead of showing a demo.
                closeAction();
                return;
            }
            Parts.DemoMainControl.CameDemo();
            // Hit testing, switched off in LoadDemo, comes back only here, after the new demo has
            // loaded.
            Parts.DemoMainControl.IsHitTestVisible = true;
        }

        static void OnDemoModuleViewChanged(object sender, EventArgs e)
        {
            // The theme selector stays open only in the Demo view.
            if (Parts.DemoValuableInfo.DemoModuleView != DemoModuleView.Demo)
                Parts.DemoVisualInfo.IsThemeSelectorShown = false;
            UpdateDemoVisualInfoIsRTLSelectorVisible();
        }

        static void OnDemoToolbarControlPrevItemSelected(object sender, EventArgs e)
        {
            // Each neighbour is loaded with its own gone direction: Right for previous, Left for
            // next.
            LoadDemo(Parts.DemoStaticInfo.GetPrevDemoDescription(Parts.DemoValuableInfo.DemoDescription), Direction.Right);
        }

        static void OnDemoToolbarControlNextItemSelected(object sender, EventArgs e)
        {
            LoadDemo(Parts.DemoStaticInfo.GetNextDemoDescription(Parts.DemoValuableInfo.DemoDescription), Direction.Left);
        }

        static void OnDemoToolbarControlNavigatorItemSelected(object sender, EventArgs e)
        {
            ShowNavigationPage();
        }

        static void OnToolbarControlCenterItemsDisplacementChanged(object sender, EventArgs e)
        {
            // Keeps the navigator's placement in step with the toolbar's center items whenever
            // their offset changes.
            Parts.DemoNavigatorControl.UpdateNavigatorPlacement(Parts.DemoToolbarControl.CenterItemsDisplacement);
        }

        #endregion
        #region PivotalControl

        static void OnDemoPivotalControlInitialize(object sender, EventArgs e)
        {
            Parts.DemoPivotalControl.SetThemes(Theme.Themes);
        }
        #endregion
        #region NavigatorControl

        /// <summary>
        /// LoadDemo switches hit testing off only once CanLeave agrees. A selection equal to the
        /// current demo, as set by OnDemoValuableInfoDemoDescriptionChanged, loads nothing.
        /// </summary>
        static void OnDemoNavigatorControlSelectedValueChanged(object sender, EventArgs e)
        {
            // The navigator closes on every selection, including a reselection of the current
            // demo.
            Parts.DemoNavigatorControl.IsNavigatorVisible = false;
            if (Parts.DemoNavigatorControl.SelectedValue != Parts.DemoValuableInfo.DemoDescription)
                LoadDemo(Parts.DemoNavigatorControl.SelectedValue);
        }

        /// <summary>
        /// Keeps the navigator selection in step with the loaded demo; the selection handler then
        /// sees the current demo and does not load it again.
        /// </summary>
        static void OnDemoValuableInfoDemoDescriptionChanged(object sender, EventArgs e)
        {
            Parts.DemoNavigatorControl.SelectedValue = Parts.DemoValuableInfo.DemoDescription;
        }

        static void OnDemoNavigatorControlLoaded(object sender, RoutedEventArgs e)
        {
            // A navigator that loads after a demo was chosen starts with the current demo
            // selected.
            Parts.DemoNavigatorControl.SelectedValue = Parts.DemoValuableInfo.DemoDescription;
        }

        static void OnStartupBookmarkChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            string demoTitle = UrlToTitle(Parts.DemoStartup.Bookmark);
            // LoadDemo(string) ignores a title that names the demo already shown.
            LoadDemo(demoTitle);
        }

        static void OnDemoNavigatorControlIsNavigatorVisibleChanged(object sender, EventArgs e)
        {
            // While the navigator is open, the popup content is marked invisible.
            Parts.DemoValuableInfo.IsPopupContentInvisible = Parts.DemoNavigatorControl.IsNavigatorVisible;
        }

        static void OnNavigatorBecomeVisible(object sender, EventArgs e)
        {
            Parts.DemoValuableInfo.IsAboutShown = false;
            // Opening the navigator closes both the about page and the theme selector.
            Parts.DemoVisualInfo.IsThemeSelectorShown = false;
        }

        #endregion
        #region ValuableInfo

        static void OnDemoValuableInfoIsAboutShownChanged(object sender, EventArgs e)
        {
            Parts.DemoVisualInfo.IsAboutShown = Parts.DemoValuableInfo.IsAboutShown;
            // With a maximized view, opening about closes the theme selector.
            if (Parts.DemoVisualInfo.IsAboutShown && Parts.DemoVisualInfo.Maximized)
                Parts.DemoVisualInfo.IsThemeSelectorShown = false;
        }

        static void OnDemoValuableInfoIsRTLSupportedChanged(object sender, EventArgs e)
        {
            UpdateDemoVisualInfoIsRTLSelectorVisible();
        }

        #endregion
        #region VisualInfo

        static void UpdateDemoVisualInfoIsRTLSelectorVisible()
        {
            // The RTL selector is visible only when all three hold: the Demo view is active, the
            // demo supports RTL and about is closed.
            Parts.DemoVisualInfo.IsRTLSelectorVisible = Parts.DemoValuableInfo.DemoModuleView == DemoModuleView.Demo && Parts.DemoValuableInfo.IsRTLSupported && !Parts.DemoValuableInfo.IsAboutShown;
        }

        static void OnDemoVisualInfoIsAboutShownChanged(object sender, EventArgs e)
        {
            // If the demo cannot be left, the about request is undone on both info objects, and
            // the toolbar's two-way binding then unchecks its about item.
            if (!Parts.DemoValuableInfo.CanLeave())
            {
                Parts.DemoVisualInfo.IsAboutShown = false;
                Parts.DemoValuableInfo.IsAboutShown = false;
                return;
            }
            Parts.DemoValuableInfo.IsAboutShown = Parts.DemoVisualInfo.IsAboutShown;
        }

        #endregion
        #region DemoMainControl
        static void OnDemoMainControlClick(object sender, MouseButtonEventArgs e)
        {
            // DemoNavigatorControl is null until the toolbar has loaded. After that, a click
            // outside the navigator popup closes it.
            if (Parts.DemoNavigatorControl != null)
            {
                bool isPopupHitTest = Parts.DemoNavigatorControl.IsPopupHitTest(Parts.DemoMainControl, e.GetPosition(Parts.DemoMainControl));       
                if (!isPopupHitTest) Parts.DemoNavigatorControl.IsNavigatorVisible = false;
            }
        }
        #endregion
        #region parts
        static void CreateDemoStaticInfo(DemoDataLoader demoDataLoader)
        {
            Parts.DemoStaticInfo = new DemoStaticInfo(demoDataLoader);
        }

        static void CreateDemoValuableInfo()
        {
            Parts.DemoValuableInfo = new DemoValuableInfo();
            Parts.DemoValuableInfo.DemoLoaded += OnDemoValuableInfoDemoLoaded;
            Parts.DemoValuableInfo.DemoModuleViewChanged += OnDemoModuleViewChanged;
            Parts.DemoValuableInfo.IsAboutShownChanged += OnDemoValuableInfoIsAboutShownChanged;
            Parts.DemoValuableInfo.IsRTLSupportedChanged += OnDemoValuableInfoIsRTLSupportedChanged;
            Parts.DemoValuableInfo.DemoDescriptionChanged += OnDemoValuableInfoDemoDescriptionChanged;
            
        }

        static void CreateDemoVisualInfo()
        {
            Parts.DemoVisualInfo = new DemoVisualInfo();
            Parts.DemoVisualInfo.ShowOnlyRightPartOfTop = showOnlyRightPartOfTop;
            Parts.DemoVisualInfo.IsThemeSelectorShownChanged += OnDemoVisualInfoIsThemeSelectorShownChanged;
            Parts.DemoVisualInfo.NavigatorBecomeVisible += OnNavigatorBecomeVisible;
            Parts.DemoVisualInfo.IsAboutShownChanged += OnDemoVisualInfoIsAboutShownChanged;
        }

        static void CreateDemoMainControl()
        {
            Parts.DemoMainControl = new DemoMainControl();
            Parts.DemoMainControl.ActualLoaded += OnDemoMainControlActualLoaded;
            Parts.DemoMainControl.DemoGone += OnDemoMainControlDemoGone;
            Parts.DemoMainControl.DemoCame += OnDemoMainControlDemoCame;
            Parts.DemoMainControl.Click += OnDemoMainControlClick;
            // The minimum size is copied once, so later changes to the startup's MinHeight or
            // MinWidth are not followed.
            Parts.DemoMainControl.NavigatorPresenterMinHeight = Parts.DemoStartup.MinHeight;
            Parts.DemoMainControl.NavigatorPresenterMinWidth = Parts.DemoStartup.MinWidth;
        }

        static void CreateDemoToolbarControl()
        {
            Parts.DemoToolbarControl = new DemoToolbarControl();
            // Items stay disabled until the first demo arrives and OnDemoMainControlDemoCame
            // enables them.
            Parts.DemoToolbarControl.DisableAllItems();
            // The toolbar gets CanLeave as a delegate, so each view change asks the current demo
            // at that moment.
            Parts.DemoToolbarControl.AllowChangeView = Parts.DemoValuableInfo.CanLeave;
            Parts.DemoToolbarControl.CenterItemsDisplacementChanged += OnToolbarControlCenterItemsDisplacementChanged;
            Parts.DemoToolbarControl.ActualLoaded += OnDemoToolbarControlActualLoaded;
            Parts.DemoToolbarControl.PrevItemSelected += OnDemoToolbarControlPrevItemSelected;
            Parts.DemoToolbarControl.NextItemSelected += OnDemoToolbarControlNextItemSelected;
            Parts.DemoToolbarControl.NavigatorItemSelected += OnDemoToolbarControlNavigatorItemSelected;
            // Two-way, so picking a view on the toolbar writes DemoValuableInfo.DemoModuleView,
            // whose change event is handled by OnDemoModuleViewChanged.
            Parts.DemoToolbarControl.SetBinding(DemoToolbarControl.SelectedViewProperty, new Binding("DemoValuableInfo.DemoModuleView") { Source = Parts, Mode = BindingMode.TwoWay });
            Parts.DemoToolbarControl.SetBinding(DemoToolbarControl.AllowThemeSwitchingProperty, new Binding("DemoValuableInfo.DemoModule.AllowSwitchingTheme") { Source = Parts, Mode = BindingMode.OneWay });
            // The toolbar's about toggle writes DemoVisualInfo.IsAboutShown, and
            // OnDemoVisualInfoIsAboutShownChanged can reset it when the demo cannot be left.
            Parts.DemoToolbarControl.SetBinding(DemoToolbarControl.IsAboutItemCheckedProperty, new Binding("DemoVisualInfo.IsAboutShown") { Source = Parts, Mode = BindingMode.TwoWay });
        }

        static void CreateDemoPivotalControl()
        {
            Parts.DemoPivotalControl = new DemoPivotalControl();
            Parts.DemoPivotalControl.ThemeSelected += OnDemoPivotalControlThemeSelected;
            Parts.DemoPivotalControl.Initialize += OnDemoPivotalControlInitialize;
            Parts.DemoPivotalControl.SetBinding(DemoPivotalControl.IsThemeSelectorShownProperty, new Binding("DemoVisualInfo.IsThemeSelectorShown") { Source = Parts, Mode = BindingMode.TwoWay });
            // Office2007Silver, unless DefaultTheme is changed before the toolbar loads.
            Parts.DemoPivotalControl.SelectDefaultTheme(DefaultTheme);
        }

        static void CreateDemoNavigatorControl()
        {
            Parts.DemoNavigatorControl = new DemoNavigatorControl();
            Parts.DemoNavigatorControl.SelectedValueChanged += OnDemoNavigatorControlSelectedValueChanged;
            Parts.DemoNavigatorControl.IsNavigatorVisibleChanged += OnDemoNavigatorControlIsNavigatorVisibleChanged;
            Parts.DemoNavigatorControl.Loaded += OnDemoNavigatorControlLoaded;
            // The navigator's size limits follow the host's Width and Height one way, so resizing
            // the host updates them through the converters.
            Parts.DemoNavigatorControl.SetBinding(DemoNavigatorControl.NavigatorMaxWidthProperty, new Binding("Width") { Source = Parts.DemoStartup, Mode = BindingMode.OneWay, Converter = new SummConverter(), ConverterParameter = -50d });
            Parts.DemoNavigatorControl.SetBinding(DemoNavigatorControl.NavigatorMaxHeightProperty, new Binding("Height") { Source = Parts.DemoStartup, Mode = BindingMode.OneWay, Converter = new SummConverter(), ConverterParameter = -150d });
            Parts.DemoNavigatorControl.SetBinding(DemoNavigatorControl.NavigatorMinWidthProperty, new Binding("Width") { Source = Parts.DemoStartup, Mode = BindingMode.OneWay, Converter = new BoundSummConverter() { BoundValue = 640d }, ConverterParameter = -560d });
            Parts.DemoNavigatorControl.SetBinding(DemoNavigatorControl.NavigatorMinHeightProperty, new Binding("Height") { Source = Parts.DemoStartup, Mode = BindingMode.OneWay, Converter = new BoundSummConverter() { BoundValue = 390d }, ConverterParameter = -390d });
        }

        #region Utils
        static string UrlToTitle(string url)
        {
            // Underscores in a bookmark become spaces: "Grid_View" gives "Grid View".
            return url.Replace('_', ' ');
        }

        static string TitleToUrl(string title)
        {
            // The reverse of UrlToTitle. A title that already contains an underscore comes back
            // from a round trip with a space in its place.
            return title.Replace(' ', '_');
        }
        #endregion
        #endregion
    }
}
