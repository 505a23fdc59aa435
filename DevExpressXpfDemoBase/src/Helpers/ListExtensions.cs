/*
 * Copies the items of a non-generic IList that pass a predicate into a new List<T>. Each item is
 * cast to T, so an item of another type throws InvalidCastException.
 */
using System;
using System.Collections;
using System.Collections.Generic;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class ListExtensions {
        public static List<T> Filter<T>(this IList list, Predicate<T> predicate) {
            return new List<T>(list.GetFilteredItems<T>(predicate));
        }
        private static IEnumerable<T> GetFilteredItems<T>(this IList list, Predicate<T> predicate) {
            foreach(T item in list) {
                if(predicate(item))
                    yield return item;
            }
        }
    }
}
