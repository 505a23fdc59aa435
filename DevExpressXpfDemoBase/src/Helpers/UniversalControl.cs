using System;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// Base of the demo shell's templated controls. Derived classes look up their template parts
    /// in OnApplyTemplateOverride, set visual states in GoToStateCore and hook the XAML
    /// initialisation bracket through BeginInitCore and EndInitCore. ActualLoaded is raised once,
    /// when the control is both loaded and templated, whichever happens last.
    /// </summary>
    public class UniversalControl : Control {
        bool isLoaded;
        bool isTemplateApplied;
        bool actualLoadedRaised;

        public UniversalControl() {
            Loaded += OnLoaded;
        }
        public event EventHandler ActualLoaded;
        /// <summary>True while the control is part of a displayed visual tree.</summary>
        public bool IsInVisualTree() {
            return DevExpress.Xpf.Core.FrameworkElementExtensions.IsInVisualTree(this);
        }

        public override void BeginInit() {
            base.BeginInit();
            BeginInitCore();
        }
        public override void EndInit() {
            EndInitCore();
            base.EndInit();
        }
        protected virtual void BeginInitCore() { }
        protected virtual void EndInitCore() { }

        public override void OnApplyTemplate() {
            base.OnApplyTemplate();
            OnApplyTemplateOverride();
            isTemplateApplied = true;
            GoToState(false);
            TryRaiseActualLoaded();
        }
        protected virtual void OnApplyTemplateOverride() { }

        /// <summary>Brings the template's visual states up to date.</summary>
        public void GoToState(bool useTransitions) {
            GoToStateCore(useTransitions);
        }
        protected virtual void GoToStateCore(bool useTransitions) { }

        void OnLoaded(object sender, RoutedEventArgs e) {
            isLoaded = true;
            // A control whose style gives no template has nothing to wait for.
            if(!isTemplateApplied) {
                ApplyTemplate();
                if(Template == null) isTemplateApplied = true;
            }
            TryRaiseActualLoaded();
        }
        void TryRaiseActualLoaded() {
            if(actualLoadedRaised || !isLoaded || !isTemplateApplied) return;
            actualLoadedRaised = true;
            if(ActualLoaded != null)
                ActualLoaded(this, EventArgs.Empty);
        }
    }
}
