using System;

namespace DevExpress.Xpf.DemoBase.Helpers.Native {
    public static class ArrayExtensions {
        /// <summary>Whether array holds item (by Equals); a null array holds nothing.</summary>
        public static bool Exists<T>(this T[] array, T item) {
            return array != null && Array.IndexOf(array, item) >= 0;
        }
    }
}
