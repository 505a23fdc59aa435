// Stand-in for DevExpress.Xpf.Core.Native (tree, collection and item-generation helpers of the
// DevExpress WPF core library): only the members that DevExpress.Xpf.DemoBase calls.
using System;
using System.Collections;
using System.Collections.Specialized;
using System.Windows;
using System.Windows.Media;

namespace DevExpress.Xpf.Core.Native {
    public static class LayoutHelper {
        /// <summary>Climbs visual parents (logical parents where there is none) to the topmost element.</summary>
        public static DependencyObject FindRoot(DependencyObject element) {
            if(element == null) return null;
            DependencyObject current = element;
            while(true) {
                DependencyObject parent = GetParent(current);
                if(parent == null) return current;
                current = parent;
            }
        }
        static DependencyObject GetParent(DependencyObject element) {
            DependencyObject parent = element is Visual ? VisualTreeHelper.GetParent(element) : null;
            if(parent == null && element is FrameworkElement) parent = ((FrameworkElement)element).Parent;
            return parent;
        }
        /// <summary>Depth-first search of the visual tree under root (root included) for the first match.</summary>
        public static FrameworkElement FindElement(FrameworkElement root, Predicate<FrameworkElement> predicate) {
            if(root == null) return null;
            if(predicate(root)) return root;
            int count = VisualTreeHelper.GetChildrenCount(root);
            for(int i = 0; i < count; i++) {
                FrameworkElement found = FindElement(VisualTreeHelper.GetChild(root, i) as FrameworkElement, predicate);
                if(found != null) return found;
            }
            return null;
        }
    }
    /// <summary>Keeps a target list in step with a source list, converting each source item.</summary>
    public static class SyncCollectionHelper {
        /// <summary>Clears target and fills it with the converted items of source; filter (may be null) skips items.</summary>
        public static void PopulateCore(IList target, IEnumerable source, Func<object, object> convert, Func<object, bool> filter) {
            target.Clear();
            if(source == null) return;
            foreach(object item in source) {
                if(filter == null || filter(item)) target.Add(convert(item));
            }
        }
        /// <summary>
        /// Applies one collection change of source to target. Without a filter, indexes are the
        /// same in both lists; with one, or on Reset and Move, the target is rebuilt.
        /// </summary>
        public static void SyncCollection(NotifyCollectionChangedEventArgs e, IList target, IEnumerable source, Func<object, object> convert, Func<object, bool> filter) {
            if(filter != null) {
                PopulateCore(target, source, convert, filter);
                return;
            }
            switch(e.Action) {
                case NotifyCollectionChangedAction.Add:
                    for(int i = 0; i < e.NewItems.Count; i++) target.Insert(e.NewStartingIndex + i, convert(e.NewItems[i]));
                    break;
                case NotifyCollectionChangedAction.Remove:
                    for(int i = 0; i < e.OldItems.Count; i++) target.RemoveAt(e.OldStartingIndex);
                    break;
                case NotifyCollectionChangedAction.Replace:
                    for(int i = 0; i < e.NewItems.Count; i++) target[e.NewStartingIndex + i] = convert(e.NewItems[i]);
                    break;
                default:
                    PopulateCore(target, source, convert, null);
                    break;
            }
        }
    }
}
