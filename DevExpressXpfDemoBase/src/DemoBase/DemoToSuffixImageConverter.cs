/*
 * Picks a badge image for a demo in WPF data bindings. The converter reads the flags on a bound
 * demo description and returns an "updated", "new" or "highlighted" picture in a small or large
 * size. All six pictures are resource files in the assembly that holds the marker class.
 */
using System;
using System.Windows.Data;
using System.Windows.Media;
using DevExpress.DemoBase.Helpers;
using DevExpress.Utils;
using DevExpress.DemoData.Helpers;
namespace DevExpress.Xpf.DemoBase.DemoBase {
	/// <summary>
	/// Used here only so that typeof(AssemblyMarker).Assembly finds the assembly that holds the
	/// badge images.
	/// </summary>
	public class AssemblyMarker {}
	public class DemoToSuffixImageConverter : IValueConverter {
		/// <summary>
		/// Each of the six properties builds its resource URI again on every read. The small and
		/// large pairs differ only in file name.
		/// </summary>
		public static ImageSource UpdatedSmallImage {
			get {
				return ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(AssemblyMarker).Assembly, "Images/NewUpdated/UpdatedSmall.png"));
			}
		}
		public static ImageSource UpdatedImage {
			get {
				return ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(AssemblyMarker).Assembly, "Images/NewUpdated/Updated.png"));
			}
		}
		public static ImageSource NewSmallImage {
			get {
				return ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(AssemblyMarker).Assembly, "Images/NewUpdated/NewSmall.png"));
			}
		}
		public static ImageSource NewImage {
			get {
				return ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(AssemblyMarker).Assembly, "Images/NewUpdated/New.png"));
			}
		}
		public static ImageSource HighlightedSmallImage {
			get {
				return ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(AssemblyMarker).Assembly, "Images/NewUpdated/HighlightedSmall.png"));
			}
		}
		public static ImageSource HighlightedImage {
			get {
				return ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(AssemblyMarker).Assembly, "Images/NewUpdated/Highlighted.png"));
			}
		}
		/// <summary>
		/// The checks run in a fixed order: updated beats new, and new beats highlighted. A demo
		/// flagged both new and updated gets the updated badge. A value that is not a
		/// DemoDescription, or a demo with none of the flags, yields null, so no badge is shown.
		/// </summary>
		public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture) {
			DemoDescription demoDescription = value as DemoDescription;
			if(demoDescription == null)
				return null;
			if(demoDescription.IsUpdated) {
				// Only the exact string "Large" selects the big image. Null, a non-string, or
				// "large" in another case all fall back to the small one.
				if(parameter == null || !(parameter is string) || ((string)parameter) != "Large") {
					return UpdatedSmallImage;
				}
				return UpdatedImage;
			}
			if(demoDescription.IsNew) {
				if(parameter == null || !(parameter is string) || ((string)parameter) != "Large") {
					return NewSmallImage;
				}
				return NewImage;
			}
			if(demoDescription.IsHighlighted) {
				if(parameter == null || !(parameter is string) || ((string)parameter) != "Large") {
					return HighlightedSmallImage;
				}
				return HighlightedImage;
			}
			return null;
		}
		/// <summary>
		/// One-way binding only.
		/// </summary>
		public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture) {
			throw new NotSupportedException();
		}
	}
}
