using System;
using System.Collections.Generic;
using System.Windows;
using DevExpress.Xpf.Core;

namespace DevExpress.Xpf.DemoBase.DemoBase {
    /// <summary>
    /// The theme selector part: lists the themes (the shell's own demo theme left out) and raises
    /// ThemeSelected when a theme is chosen. Initialize is raised once the template is applied,
    /// which is when the list can be filled.
    /// </summary>
    public class DemoPivotalControl : DemoBasePartUniversalControl {
        public static readonly DependencyProperty IsThemeSelectorShownProperty = DependencyProperty.Register("IsThemeSelectorShown", typeof(bool), typeof(DemoPivotalControl), new PropertyMetadata(false));
        public static readonly DependencyProperty ThemesProperty = DependencyProperty.Register("Themes", typeof(IList<Theme>), typeof(DemoPivotalControl), new PropertyMetadata(null));

        public DemoPivotalControl() {
            DefaultStyleKey = typeof(DemoPivotalControl);
        }
        public bool IsThemeSelectorShown {
            get { return (bool)GetValue(IsThemeSelectorShownProperty); }
            set { SetValue(IsThemeSelectorShownProperty, value); }
        }
        public IList<Theme> Themes {
            get { return (IList<Theme>)GetValue(ThemesProperty); }
            private set { SetValue(ThemesProperty, value); }
        }
        public event ThemeSelectedEventHandler ThemeSelected;
        public event EventHandler Initialize;

        public void SetThemes(IEnumerable<Theme> themes) {
            List<Theme> list = new List<Theme>();
            Theme demoTheme = DemoBaseParts.DemoTheme;
            foreach(Theme theme in themes) {
                if(theme != demoTheme) list.Add(theme);
            }
            Themes = list;
        }
        /// <summary>The start-up theme: selected and applied like a user's choice.</summary>
        public void SelectDefaultTheme(Theme theme) {
            SelectTheme(theme);
        }
        /// <summary>Null (for example a button without a theme) is ignored.</summary>
        public void SelectTheme(Theme theme) {
            if(theme == null) return;
            if(ThemeSelected != null)
                ThemeSelected(this, new ThemeSelectedEventArgs(theme));
        }
        protected override void OnApplyTemplateOverride() {
            base.OnApplyTemplateOverride();
            if(Initialize != null)
                Initialize(this, EventArgs.Empty);
        }
    }
}
