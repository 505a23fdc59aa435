/*
 * Returns all declared values of enum T; a non-enum T throws ArgumentException.
 */
using System;

namespace DevExpress.Xpf.DemoBase.Helpers {
    #region Enum Helper
    public static class EnumHelper {
        public static T[] GetValues<T>() {
            return (T[])Enum.GetValues(typeof(T));
        }
    }
    #endregion
}
