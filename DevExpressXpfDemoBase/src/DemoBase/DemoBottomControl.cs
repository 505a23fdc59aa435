/*
 * Bottom part control that stores its Maximized state only as the visibility of the template's
 * "IndexViewerBackground" element, so the state is usable only after the template is applied.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using DevExpress.Xpf.DemoBase.Layout;
using DevExpress.Xpf.Core.Native;
using DevExpress.Xpf.Core;
namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class DemoBottomControl : DemoBasePartControl, IMaximized {
		FrameworkElement indexViewerBackground;
		public DemoBottomControl() {
			DefaultStyleKey = typeof(DemoBottomControl);
		}
		public bool Maximized {
			get {
				// True when the background is Collapsed or Hidden; setting true collapses it and
				// setting false shows it.
				return indexViewerBackground.Visibility != Visibility.Visible;
			}
			set {
				indexViewerBackground.Visibility = value ? Visibility.Collapsed : Visibility.Visible;
			}
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			indexViewerBackground = (FrameworkElement)GetTemplateChild("IndexViewerBackground");
		}
	}
}
