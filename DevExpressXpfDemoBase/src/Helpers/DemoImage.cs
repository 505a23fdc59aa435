/*
 * Declares an attached string property Path for Image elements, empty by default, read and written
 * through GetPath and SetPath; each change of its value is passed to RaisePathChanged.
 */
using System.Windows;
using System.Windows.Controls;
using DevExpress.DemoData;
using DevExpress.DemoData.Helpers;

namespace DevExpress.Xpf.DemoBase.Helpers {
	public static partial class DemoImage {
		public static readonly DependencyProperty PathProperty;
		static DemoImage() {
			var ownerType = typeof(DemoImage);
			PathProperty = DependencyProperty.RegisterAttached("Path", typeof(string), ownerType, new PropertyMetadata(string.Empty, RaisePathChanged));
		}
		public static string GetPath(Image image) {
			return (string)image.GetValue(PathProperty);
		}
		public static void SetPath(Image image, string path) {
			image.SetValue(PathProperty, path);
		}
	}
}
