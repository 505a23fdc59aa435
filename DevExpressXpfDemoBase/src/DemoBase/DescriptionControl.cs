/*
 * Description part control whose template's "AboutButton" flips the shared IsAboutShown flag on
 * Parts.DemoVisualInfo on each click.
 */
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows;
using DevExpress.Xpf.Core;
namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class DescriptionControl : DemoBasePartControl {
		ButtonBase aboutButton;
		public DescriptionControl() {
			DefaultStyleKey = typeof(DescriptionControl);
		}
		void OnAboutButtonClick(object sender, RoutedEventArgs e) {
			// Toggles rather than sets, so two clicks bring back the original state.
			Parts.DemoVisualInfo.IsAboutShown = !Parts.DemoVisualInfo.IsAboutShown;
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			aboutButton = (ButtonBase)GetTemplateChild("AboutButton");
			aboutButton.Click += OnAboutButtonClick;
		}
	}
}
