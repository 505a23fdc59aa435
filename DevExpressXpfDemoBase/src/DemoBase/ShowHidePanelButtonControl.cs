/*
 * Part control whose template's "Button" shows or hides the panel by flipping
 * Parts.DemoVisualInfo.PanelIsShown.
 */
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows;

namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class ShowHidePanelButtonControl : DemoBasePartControl {
		public ShowHidePanelButtonControl() {
			DefaultStyleKey = typeof(ShowHidePanelButtonControl);
		}
		ButtonBase button;
		private void OnButtonClick(object sender, RoutedEventArgs e) {
			// Toggles, so repeated clicks alternate between shown and hidden.
			Parts.DemoVisualInfo.PanelIsShown = !Parts.DemoVisualInfo.PanelIsShown;
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			button = (ButtonBase)GetTemplateChild("Button");
			button.Click += OnButtonClick;
		}
	}
}
