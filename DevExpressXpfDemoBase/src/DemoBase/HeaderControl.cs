/*
 * Header part control whose template's "MaximizeButton" flips Parts.DemoVisualInfo.Maximized on
 * each click.
 */
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows;
using DevExpress.Xpf.Core;
namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class HeaderControl : DemoBasePartControl {
		ButtonBase maximizeButton;
		public HeaderControl() {
			DefaultStyleKey = typeof(HeaderControl);
		}
		void OnMaximizeButtonClick(object sender, RoutedEventArgs e) {
			// Reading and writing the same flag makes the button work as a maximize/restore
			// switch.
			Parts.DemoVisualInfo.Maximized = !Parts.DemoVisualInfo.Maximized;
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			maximizeButton = (ButtonBase)GetTemplateChild("MaximizeButton");
			maximizeButton.Click += OnMaximizeButtonClick;
		}
	}
}
