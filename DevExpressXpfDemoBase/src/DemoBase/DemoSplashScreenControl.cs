/*
 * Splash-screen part control; when templated, it gives its "PopupControl" template part a new
 * Popup that stays open, except when the application runs hosted in a browser.
 */
using System.Windows;
using DevExpress.Xpf.DemoBase.Helpers;
using Popup = System.Windows.Controls.Primitives.Popup;

namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class DemoSplashScreenControl : DemoBasePartControl {
		PopupControl popupControl;
		public DemoSplashScreenControl() {
			DefaultStyleKey = typeof(DemoSplashScreenControl);
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			popupControl = (PopupControl)GetTemplateChild("PopupControl");
			if(!System.Windows.Interop.BrowserInteropHelper.IsBrowserHosted)
				popupControl.Popup = new Popup() { StaysOpen = true };
		}
	}
}
