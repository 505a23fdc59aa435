/*
 * Templated button controls whose template must contain a ButtonBase named "Button". The base
 * class wires that button's Click to a virtual handler that does nothing. The two subclasses
 * override the handler: one hides the theme selector, the other hides the navigation page.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class CloseButtonControl : DemoBasePartControl {
		ButtonBase button;
		public CloseButtonControl() {
			DefaultStyleKey = typeof(CloseButtonControl);
		}
		/// <summary>
		/// Empty here, so subclasses can call base first without side effects.
		/// </summary>
		protected virtual void OnButtonClick(object sender, RoutedEventArgs e) {
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			button = (ButtonBase)GetTemplateChild("Button");
			button.Click += OnButtonClick;
		}
	}
	public class CloseThemeSelectorButtonControl : CloseButtonControl {
		protected override void OnButtonClick(object sender, RoutedEventArgs e) {
			base.OnButtonClick(sender, e);
			Parts.DemoVisualInfo.IsThemeSelectorShown = false;
		}
	}
	public class CloseNavigatorButtonControl : CloseButtonControl {
		protected override void OnButtonClick(object sender, RoutedEventArgs e) {
			base.OnButtonClick(sender, e);
			DemoBaseParts.HideNavigationPage();
		}
	}
}
