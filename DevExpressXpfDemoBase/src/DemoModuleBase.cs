using System;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase {
    /// <summary>
    /// Base of every demo module (a UserControl written by the demo). The shell drives its life:
    /// RaiseModuleAppear once it is on screen, RaiseBeforeModuleDisappear before it is taken away,
    /// Clear, then RaiseAfterModuleDisappear; a module overrides these to act at those points.
    /// ActualLoaded is raised the first time it is loaded.
    /// </summary>
    public abstract class DemoModuleBase : UserControl {
        public static readonly DependencyProperty IsPopupContentInvisibleProperty = DependencyProperty.Register("IsPopupContentInvisible", typeof(bool), typeof(DemoModuleBase), new PropertyMetadata(false));
        public static readonly DependencyProperty AllowSwitchingThemeProperty = DependencyProperty.Register("AllowSwitchingTheme", typeof(bool), typeof(DemoModuleBase), new PropertyMetadata(true));
        bool actualLoadedRaised;

        protected DemoModuleBase() {
            Loaded += OnLoaded;
        }
        /// <summary>True while something of the shell (the navigator) lies over the module, so the module's own popups should stay hidden.</summary>
        public bool IsPopupContentInvisible {
            get { return (bool)GetValue(IsPopupContentInvisibleProperty); }
            set { SetValue(IsPopupContentInvisibleProperty, value); }
        }
        /// <summary>Whether the theme selector may change this module's theme.</summary>
        public bool AllowSwitchingTheme {
            get { return (bool)GetValue(AllowSwitchingThemeProperty); }
            set { SetValue(AllowSwitchingThemeProperty, value); }
        }
        public event EventHandler ActualLoaded;

        /// <summary>A module that must not be left yet (for example with unsaved input) overrides this.</summary>
        public virtual bool CanLeave() {
            return true;
        }
        public virtual void RaiseModuleAppear() { }
        public virtual void RaiseBeforeModuleDisappear() { }
        public virtual void RaiseAfterModuleDisappear() { }
        /// <summary>Drops the module's data context and content, so nothing it showed is kept alive by it.</summary>
        public virtual void Clear() {
            DataContext = null;
            Content = null;
        }
        void OnLoaded(object sender, RoutedEventArgs e) {
            if(actualLoadedRaised) return;
            actualLoadedRaised = true;
            if(ActualLoaded != null) ActualLoaded(this, EventArgs.Empty);
        }
    }
}
