using System;
using System.Windows.Media;
using System.Windows.Media.Imaging;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// An address of an image to be created later, when it is first needed (for example an image
    /// of a demo that may never be shown). Create&lt;T&gt; builds the image; a null address gives null.
    /// </summary>
    public class GeneralizedUri {
        public GeneralizedUri(Uri uri) {
            Uri = uri;
        }
        public Uri Uri { get; private set; }
        public T Create<T>() where T : class {
            if(Uri == null) return null;
            if(typeof(ImageSource).IsAssignableFrom(typeof(T)))
                return new BitmapImage(Uri) as T;
            throw new NotSupportedException(string.Format("A {0} cannot be created from an address.", typeof(T).Name));
        }
        public override string ToString() {
            return Uri == null ? string.Empty : Uri.OriginalString;
        }
    }
    public static class GeneralizedUriExtensions {
        /// <summary>Wraps an address so that a T (an image) is created from it later; never null, even for a null address.</summary>
        public static GeneralizedUri PrepareToCreate<T>(this Uri uri) where T : class {
            return new GeneralizedUri(uri);
        }
    }
}
