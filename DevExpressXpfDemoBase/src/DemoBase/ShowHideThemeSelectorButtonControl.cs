/*
 * Part control whose template's "Button" shows or hides the theme selector by flipping
 * Parts.DemoVisualInfo.IsThemeSelectorShown.
 */
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows;

namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class ShowHideThemeSelectorButtonControl : DemoBasePartControl {
		public ShowHideThemeSelectorButtonControl() {
			DefaultStyleKey = typeof(ShowHideThemeSelectorButtonControl);
		}
		ButtonBase button;
		private void OnButtonClick(object sender, RoutedEventArgs e) {
			// A toggle, unlike CloseThemeSelectorButtonControl, which always sets the flag to
			// false.
			Parts.DemoVisualInfo.IsThemeSelectorShown = !Parts.DemoVisualInfo.IsThemeSelectorShown;
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			button = (ButtonBase)GetTemplateChild("Button");
			button.Click += OnButtonClick;
		}
	}
}
