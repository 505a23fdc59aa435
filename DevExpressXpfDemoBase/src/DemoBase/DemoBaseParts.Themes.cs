using DevExpress.Xpf.Core;

namespace DevExpress.Xpf.DemoBase.DemoBase {
    public abstract partial class DemoBaseParts {
        /// <summary>
        /// The chosen theme is set on the main control, from where the inherited theme name reaches
        /// every demo module shown in it, the current one and the ones loaded later.
        /// </summary>
        static void OnDemoPivotalControlThemeSelected(object sender, ThemeSelectedEventArgs e) {
            ThemeManager.SetThemeName(Parts.DemoMainControl, e.Theme.Name);
            if(Parts.DemoVisualInfo != null)
                Parts.DemoVisualInfo.RaiseThemeSelected();
        }
    }
}
