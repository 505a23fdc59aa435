/*
 * Keeps one shared holder of the main demo pieces (startup, static and valuable info, visual
 * state, and the main, pivotal, toolbar and navigator controls) and hands it to UI controls.
 * Create builds the holder lazily and returns the same object on every later call, because the
 * constructor is private. Each of the three abstract control bases registers its own Parts
 * property and fills it from Create in its constructor. As a result, any derived control, whatever
 * its base, points at the same holder. A part set on the holder is then visible through Parts on
 * every such control.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using System.Windows.Resources;

namespace DevExpress.Xpf.DemoBase.DemoBase
{
    /// <summary>
    /// A dependency object, so each part is a dependency property that WPF bindings can observe;
    /// every part starts as null until some code assigns it.
    /// </summary>
    public class DemoBasePartsContainer : DependencyObject
    {
        /// <summary>
        /// The single shared instance; it stays null until the first Create call.
        /// </summary>
        private static DemoBasePartsContainer container = null;

        /// <summary>
        /// The first call builds the instance and every later call returns that same object. There
        /// is no locking, and as a DependencyObject the instance belongs to the thread that created
        /// it, so reading or writing its properties from another thread throws.
        /// </summary>
        public static DemoBasePartsContainer Create()
        {
            if (container == null) container = new DemoBasePartsContainer();
            return container;
        }

        /// <summary>
        /// Each part below follows the same pattern: a registered property with a null default and
        /// a CLR wrapper that only calls GetValue and SetValue. Setting a part through the wrapper
        /// or through SetValue therefore has the same effect and raises the same change
        /// notifications.
        /// </summary>
        public static readonly DependencyProperty DemoStartupProperty =
            DependencyProperty.Register("DemoStartup", typeof(Helpers.StartupBase), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public Helpers.StartupBase DemoStartup
        {
            get { return (Helpers.StartupBase)GetValue(DemoStartupProperty); }
            set { SetValue(DemoStartupProperty, value); }
        }

        public static readonly DependencyProperty DemoStaticInfoProperty =
            DependencyProperty.Register("DemoStaticInfo", typeof(DemoStaticInfoBase), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public DemoStaticInfoBase DemoStaticInfo
        {
            get { return (DemoStaticInfoBase)GetValue(DemoStaticInfoProperty); }
            set { SetValue(DemoStaticInfoProperty, value); }
        }

        public static readonly DependencyProperty DemoValuableInfoProperty =
            DependencyProperty.Register("DemoValuableInfo", typeof(DemoValuableInfoBase), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public DemoValuableInfoBase DemoValuableInfo
        {
            get { return (DemoValuableInfoBase)GetValue(DemoValuableInfoProperty); }
            set { SetValue(DemoValuableInfoProperty, value); }
        }

        public static readonly DependencyProperty DemoVisualInfoProperty =
            DependencyProperty.Register("DemoVisualInfo", typeof(DemoVisualInfo), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public DemoVisualInfo DemoVisualInfo
        {
            get { return (DemoVisualInfo)GetValue(DemoVisualInfoProperty); }
            set { SetValue(DemoVisualInfoProperty, value); }
        }

        public static readonly DependencyProperty DemoMainControlProperty =
            DependencyProperty.Register("DemoMainControl", typeof(DemoMainControl), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public DemoMainControl DemoMainControl
        {
            get { return (DemoMainControl)GetValue(DemoMainControlProperty); }
            set { SetValue(DemoMainControlProperty, value); }
        }

        public static readonly DependencyProperty DemoPivotalControlProperty =
            DependencyProperty.Register("DemoPivotalControl", typeof(DemoPivotalControl), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public DemoPivotalControl DemoPivotalControl
        {
            get { return (DemoPivotalControl)GetValue(DemoPivotalControlProperty); }
            set { SetValue(DemoPivotalControlProperty, value); }
        }

        public static readonly DependencyProperty DemoToolbarControlProperty =
            DependencyProperty.Register("DemoToolbarControl", typeof(DemoToolbarControl), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public DemoToolbarControl DemoToolbarControl
        {
            get { return (DemoToolbarControl)GetValue(DemoToolbarControlProperty); }
            set { SetValue(DemoToolbarControlProperty, value); }
        }

        public static readonly DependencyProperty DemoNavigatorControlProperty =
            DependencyProperty.Register("DemoNavigatorControl", typeof(DemoNavigatorControl), typeof(DemoBasePartsContainer), new PropertyMetadata(null));
        public DemoNavigatorControl DemoNavigatorControl
        {
            get { return (DemoNavigatorControl)GetValue(DemoNavigatorControlProperty); }
            set { SetValue(DemoNavigatorControlProperty, value); }
        }
        /// <summary>
        /// Private, so Create is the only way to get an instance and only one holder exists.
        /// </summary>
        private DemoBasePartsContainer()
        {
        }
    }

    /// <summary>
    /// Base for demo parts derived from Control; subclasses reach the shared parts through Parts.
    /// </summary>
    public abstract class DemoBasePartControl : Control
    {
        /// <summary>
        /// Registered for this owner type, so the three bases can each use the name Parts without
        /// clashing.
        /// </summary>
        public static readonly DependencyProperty PartsProperty =
            DependencyProperty.Register("Parts", typeof(DemoBasePartsContainer), typeof(DemoBasePartControl), new PropertyMetadata(null));
        public DemoBasePartsContainer Parts
        {
            get { return (DemoBasePartsContainer)GetValue(PartsProperty); }
            // The wrapper setter is private, so outside code cannot reassign Parts through it; the
            // constructor is the only assigner shown.
            private set { SetValue(PartsProperty, value); }
        }

        /// <summary>
        /// Calling Create here means that constructing the first part control also creates the
        /// shared holder.
        /// </summary>
        public DemoBasePartControl() {
            Parts = DemoBasePartsContainer.Create();
        }
    }

    /// <summary>
    /// The same Parts wiring as DemoBasePartControl, for parts derived from UniversalLinkBase.
    /// </summary>
    public abstract class DemoBasePartUniversalLinkControl : Helpers.UniversalLinkBase
    {
        public static readonly DependencyProperty PartsProperty =
            DependencyProperty.Register("Parts", typeof(DemoBasePartsContainer), typeof(DemoBasePartUniversalLinkControl), new PropertyMetadata(null));
        public DemoBasePartsContainer Parts
        {
            get { return (DemoBasePartsContainer)GetValue(PartsProperty); }
            private set { SetValue(PartsProperty, value); }
        }

        public DemoBasePartUniversalLinkControl() {
            Parts = DemoBasePartsContainer.Create();
        }
    }

    /// <summary>
    /// The same Parts wiring again, for parts derived from UniversalControl.
    /// </summary>
    public abstract class DemoBasePartUniversalControl : Helpers.UniversalControl
    {
        public static readonly DependencyProperty PartsProperty =
            DependencyProperty.Register("Parts", typeof(DemoBasePartsContainer), typeof(DemoBasePartUniversalControl), new PropertyMetadata(null));
        public DemoBasePartsContainer Parts
        {
            get { return (DemoBasePartsContainer)GetValue(PartsProperty); }
            private set { SetValue(PartsProperty, value); }
        }

        public DemoBasePartUniversalControl() {
            Parts = DemoBasePartsContainer.Create();
        }
    }
}
