/*
 * Walks a visual tree depth-first, children last to first, calling the action on each element
 * after its children, with that element's parent. Example: a root with children A and B runs B,
 * then A, then the root.
 */
using System;
using System.Windows;
using System.Windows.Media;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class TreeWalkerHelper {
        public static void DoWork(DependencyObject parent, DependencyObject root, Action<DependencyObject, DependencyObject> elementAction) {
            if(root == null) return;
            int count = VisualTreeHelper.GetChildrenCount(root);
            while(--count >= 0) {
                DependencyObject element = VisualTreeHelper.GetChild(root, count);
                DoWork(root, element, elementAction);
            }
            if(elementAction != null) elementAction(parent, root);
        }
    }
}
