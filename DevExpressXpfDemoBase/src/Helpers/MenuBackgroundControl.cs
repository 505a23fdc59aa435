/*
 * Gives a templated control two slots, MainContent and AdditionalContent, that each hold a
 * FrameworkElement and default to null. The control does nothing with them itself; its style
 * places them.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers {
	public class MenuBackgroundControl : Control {
		public static readonly DependencyProperty MainContentProperty;
		public static readonly DependencyProperty AdditionalContentProperty;

		static MenuBackgroundControl() {
			Type ownerType = typeof(MenuBackgroundControl);
			MainContentProperty = DependencyProperty.Register("MainContent", typeof(FrameworkElement), ownerType, new PropertyMetadata(null));
			AdditionalContentProperty = DependencyProperty.Register("AdditionalContent", typeof(FrameworkElement), ownerType, new PropertyMetadata(null));
		}
		/// <summary>
		/// The default style key points at this type, so the look comes from the implicit style
		/// keyed by MenuBackgroundControl and not from the Control base style.
		/// </summary>
		public MenuBackgroundControl() {
			DefaultStyleKey = typeof(MenuBackgroundControl);
		}
		public FrameworkElement MainContent {
			get { return (FrameworkElement)GetValue(MainContentProperty); }
			set { SetValue(MainContentProperty, value); }
		}
		public FrameworkElement AdditionalContent {
			get { return (FrameworkElement)GetValue(AdditionalContentProperty); }
			set { SetValue(AdditionalContentProperty, value); }
		}
	}
}
