/*
 * Button part for a single theme: clicking the template's "Button" passes that button's
 * DataContext to DemoBaseParts.SelectTheme when it is a Theme.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using DevExpress.Xpf.Core;

namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class ThemeButtonControl : DemoBasePartControl {
		public static readonly DependencyProperty ThemeProperty = DependencyProperty.Register(
			"Theme", typeof(Theme), typeof(ThemeButtonControl), new PropertyMetadata(null));

		public ThemeButtonControl() {
			DefaultStyleKey = typeof(ThemeButtonControl);
		}
		public Theme Theme {
			get { return (Theme)GetValue(ThemeProperty); }
			set { SetValue(ThemeProperty, value); }
		}
		ButtonBase button;
		private void OnButtonClick(object sender, RoutedEventArgs e) {
			// The theme comes from the clicked button's DataContext, not from this control's Theme
			// property. A DataContext that is not a Theme passes null on to SelectTheme.
			Theme theme = ((ButtonBase)sender).DataContext as Theme;
			DemoBaseParts.SelectTheme(theme);
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			button = (ButtonBase)GetTemplateChild("Button");
			button.Click += OnButtonClick;
		}
	}
}
