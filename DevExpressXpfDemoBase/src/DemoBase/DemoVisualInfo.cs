/*
 * Holds the on-screen state of the demo shell as boolean dependency properties: whether the panel,
 * navigator, theme selector, RTL selector, about view and splash screen are shown, plus maximized
 * and top-bar layout flags. Some properties have change callbacks that forward to plain CLR
 * events, so code can bind to the properties or subscribe to the events. The events carry no data,
 * so handlers read the property to learn the new state. ThemeSelected is tied to no property and
 * fires only when RaiseThemeSelected is called.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using DevExpress.Xpf.DemoBase.Helpers;

namespace DevExpress.Xpf.DemoBase.DemoBase
{
    /// <summary>
    /// Events use explicit add and remove accessors over private delegate fields, and the Raise
    /// methods invoke those fields after a null check.
    /// </summary>
    public class DemoVisualInfo : DependencyObject {
        /// <summary>
        /// Starts true and has no change callback, so changing it raises no event here; only
        /// bindings observe it.
        /// </summary>
        public static readonly DependencyProperty PanelIsShownProperty = DependencyProperty.Register("PanelIsShown", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(true));
        public bool PanelIsShown {
            get { return (bool)GetValue(PanelIsShownProperty); }
            set { SetValue(PanelIsShownProperty, value); }
        }
        /// <summary>
        /// WPF runs the callback only when the effective value changes, so setting the current
        /// value again raises nothing, and the default false raises nothing either.
        /// </summary>
        public static readonly DependencyProperty IsThemeSelectorShownProperty = DependencyProperty.Register("IsThemeSelectorShown", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(false, (d, e) => ((DemoVisualInfo)d).RaiseIsThemeSelectorShownChanged(e)));
        public bool IsThemeSelectorShown {
            get { return (bool)GetValue(IsThemeSelectorShownProperty); }
            set { SetValue(IsThemeSelectorShownProperty, value); }
        }

        /// <summary>
        /// Has no callback; observers must bind to it.
        /// </summary>
        public static readonly DependencyProperty MaximizedProperty = DependencyProperty.Register("Maximized", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(false));
        public bool Maximized {
            get { return (bool)GetValue(MaximizedProperty); }
            set { SetValue(MaximizedProperty, value); }
        }

        /// <summary>
        /// Unlike the other callbacks, this one leads to an event only on a change to true; hiding
        /// the navigator raises nothing.
        /// </summary>
        public static readonly DependencyProperty IsNavigatorShownProperty = DependencyProperty.Register("IsNavigatorShown", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(false, (d, e) => ((DemoVisualInfo)d).RaiseNavigatorBecomeVisible(e)));
        public bool IsNavigatorShown {
            get { return (bool)GetValue(IsNavigatorShownProperty); }
            set { SetValue(IsNavigatorShownProperty, value); }
        }
        /// <summary>
        /// Backing delegate for ThemeSelected, invoked only from RaiseThemeSelected.
        /// </summary>
        event EventHandler themeSelected;
        public event EventHandler ThemeSelected { add { themeSelected += value; } remove { themeSelected -= value; } }

        event EventHandler navigatorBecomeVisible;
        public event EventHandler NavigatorBecomeVisible { add { navigatorBecomeVisible += value; } remove { navigatorBecomeVisible -= value; } }

        /// <summary>
        /// Defaults to true and, like PanelIsShown, has no change callback.
        /// </summary>
        public static readonly DependencyProperty ShowOnlyRightPartOfTopProperty = DependencyProperty.Register("ShowOnlyRightPartOfTop", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(true));
        public bool ShowOnlyRightPartOfTop {
            get { return (bool)GetValue(ShowOnlyRightPartOfTopProperty); }
            set { SetValue(ShowOnlyRightPartOfTopProperty, value); }
        }
        /// <summary>
        /// Does nothing when no handler is attached. No property state is compared, so two calls
        /// fire the handlers twice.
        /// </summary>
        public void RaiseThemeSelected() {
            if (themeSelected != null) themeSelected(this, EventArgs.Empty);
        }

        /// <summary>
        /// Defaults to true, so the selector starts visible; the first change event comes only when
        /// it is set to false.
        /// </summary>
        public static readonly DependencyProperty IsRTLSelectorVisibleProperty = DependencyProperty.Register("IsRTLSelectorVisible", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(true, (d, e) => ((DemoVisualInfo)d).RaiseIsRTLSelectorVisibleChanged(e)));
        public bool IsRTLSelectorVisible {
            get { return (bool)GetValue(IsRTLSelectorVisibleProperty); }
            set { SetValue(IsRTLSelectorVisibleProperty, value); }
        }
        event EventHandler isRTLSelectorVisibleChanged;
        public event EventHandler IsRTLSelectorVisibleChanged { add { isRTLSelectorVisibleChanged += value; } remove { isRTLSelectorVisibleChanged -= value; } }

        /// <summary>
        /// The callback fires on both true and false changes; handlers get EventArgs.Empty and must
        /// read IsAboutShown themselves.
        /// </summary>
        public static readonly DependencyProperty IsAboutShownProperty = DependencyProperty.Register("IsAboutShown", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(false, (d, e) => ((DemoVisualInfo)d).RaiseIsAboutShownChanged(e)));
        public bool IsAboutShown {
            get { return (bool)GetValue(IsAboutShownProperty); }
            set { SetValue(IsAboutShownProperty, value); }
        }
        event EventHandler isAboutShownChanged;
        public event EventHandler IsAboutShownChanged { add { isAboutShownChanged += value; } remove { isAboutShownChanged -= value; } }

        event EventHandler isThemeSelectorShownChanged;
        public event EventHandler IsThemeSelectorShownChanged { add { isThemeSelectorShownChanged += value; } remove { isThemeSelectorShownChanged -= value; } }

        /// <summary>
        /// Default false; setting it to true and then to false raises IsSplashScreenVisibleChanged
        /// twice.
        /// </summary>
        public static readonly DependencyProperty IsSplashScreenVisibleProperty = DependencyProperty.Register("IsSplashScreenVisible", typeof(bool), typeof(DemoVisualInfo), new PropertyMetadata(false, (d, e) => ((DemoVisualInfo)d).RaiseIsSplashScreenVisibleChanged(e)));
        public bool IsSplashScreenVisible {
            get { return (bool)GetValue(IsSplashScreenVisibleProperty); }
            set { SetValue(IsSplashScreenVisibleProperty, value); }
        }
        event EventHandler isSplashScreenVisibleChanged;
        public event EventHandler IsSplashScreenVisibleChanged { add { isSplashScreenVisibleChanged += value; } remove { isSplashScreenVisibleChanged -= value; } }

        /// <summary>
        /// The change arguments are not passed on; subscribers see only the sender.
        /// </summary>
        private void RaiseIsThemeSelectorShownChanged(DependencyPropertyChangedEventArgs e) {
            if (isThemeSelectorShownChanged != null) isThemeSelectorShownChanged(this, EventArgs.Empty);
        }

        /// <summary>
        /// The cast to bool holds because the property is registered as bool. A change from false
        /// to true raises NavigatorBecomeVisible; a change from true to false does not.
        /// </summary>
        private void RaiseNavigatorBecomeVisible(DependencyPropertyChangedEventArgs e) {
            if ((bool)e.NewValue && navigatorBecomeVisible != null) navigatorBecomeVisible(this, EventArgs.Empty);
        }

        /// <summary>
        /// Fires on either direction of change, unlike RaiseNavigatorBecomeVisible.
        /// </summary>
        private void RaiseIsRTLSelectorVisibleChanged(DependencyPropertyChangedEventArgs e) {
            if (isRTLSelectorVisibleChanged != null) isRTLSelectorVisibleChanged(this, EventArgs.Empty);
        }

        private void RaiseIsAboutShownChanged(DependencyPropertyChangedEventArgs e) {
            if (isAboutShownChanged != null) isAboutShownChanged(this, EventArgs.Empty);
        }

        private void RaiseIsSplashScreenVisibleChanged(DependencyPropertyChangedEventArgs e) {
            if (isSplashScreenVisibleChanged != null) isSplashScreenVisibleChanged(this, EventArgs.Empty);
        }
    }
}
