/*
 * Template-only part control with no logic beyond picking its own default style.
 */
using System.Windows;

namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class PanelTopTextControl : DemoBasePartControl {
		public PanelTopTextControl() {
			DefaultStyleKey = typeof(PanelTopTextControl);
		}
	}
}
