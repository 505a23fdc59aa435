/*
 * Toggles a bool? attached SignalProperty on registered elements when the left mouse button goes
 * down outside them. A handler on the root visual, added once at type initialization, sees every
 * press, even handled ones. For each element in a shared static list it tests the element's bounds
 * against the press position, checks its SignalAllowed flag, and checks whether the clicked button
 * claims the press for the same EventGroup. AllowHandleMouse and EventGroup set on an element
 * inside a button are copied up to that button, either at once or on Loaded.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;
using DevExpress.Xpf.Core;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class ClickElementHelper {
        /// <summary>
        /// Holds elements whose SignalProperty is non-null; Unloaded drops an element, and Loaded
        /// puts it back.
        /// </summary>
        static List<DependencyObject> destinationsList = new List<DependencyObject>();
        public static readonly DependencyProperty SignalPropertyProperty =
            DependencyProperty.RegisterAttached("SignalProperty", typeof(bool?), typeof(ClickElementHelper),
            new PropertyMetadata(null, OnSignalPropertyChanged));
        public static readonly DependencyProperty SignalAllowedProperty =
            DependencyProperty.RegisterAttached("SignalAllowed", typeof(bool), typeof(ClickElementHelper),
            new PropertyMetadata(true));
        public static readonly DependencyProperty AllowHandleMouseProperty =
            DependencyProperty.RegisterAttached("AllowHandleMouse", typeof(bool), typeof(ClickElementHelper),
            new PropertyMetadata(false, OnBackInheritancePropertyChanged));
        public static readonly DependencyProperty AllowSomeOneHandleMouseProperty =
            DependencyProperty.RegisterAttached("AllowSomeOneHandleMouse", typeof(bool), typeof(ClickElementHelper),
            new PropertyMetadata(false));
        public static readonly DependencyProperty EventGroupProperty =
            DependencyProperty.RegisterAttached("EventGroup", typeof(string), typeof(ClickElementHelper),
            new PropertyMetadata(null, OnBackInheritancePropertyChanged));
        #region static
        static ClickElementHelper() {
            // If RootVisual is null when the type initializes, no handler is added and nothing is
            // ever toggled. The final true argument lets presses already handled by controls still
            // arrive.
            if(RootElementHelper.RootVisual != null)
                RootElementHelper.RootVisual.AddHandler(FrameworkElement.MouseLeftButtonDownEvent, new MouseButtonEventHandler(OnRootElementClick), true);
        }
        public static void SetSignalProperty(DependencyObject element, bool value) {
            element.SetValue(SignalPropertyProperty, value);
        }
        public static bool GetSignalProperty(DependencyObject element) {
            return (bool)element.GetValue(SignalPropertyProperty);
        }
        public static void SetSignalAllowed(DependencyObject element, bool value) {
            element.SetValue(SignalAllowedProperty, value);
        }
        public static bool GetSignalAllowed(DependencyObject element) {
            return (bool)element.GetValue(SignalAllowedProperty);
        }
        public static void SetAllowHandleMouse(DependencyObject element, bool value) {
            element.SetValue(AllowHandleMouseProperty, value);
        }
        public static bool GetAllowHandleMouse(DependencyObject element) {
            return (bool)element.GetValue(AllowHandleMouseProperty);
        }
        public static void SetAllowSomeOneHandleMouse(DependencyObject element, bool value) {
            element.SetValue(AllowSomeOneHandleMouseProperty, value);
        }
        public static bool GetAllowSomeOneHandleMouse(DependencyObject element) {
            return (bool)element.GetValue(AllowSomeOneHandleMouseProperty);
        }
        public static void SetEventGroup(DependencyObject element, string value) {
            element.SetValue(EventGroupProperty, value);
        }
        public static string GetEventGroup(DependencyObject element) {
            return (string)element.GetValue(EventGroupProperty);
        }
        /// <summary>
        /// Serves AllowHandleMouse and EventGroup: the value set on an element is pushed to the
        /// nearest ButtonBase above it, or to the element itself when it is a button. If the
        /// element is not yet in the visual tree, the copy waits for Loaded.
        /// </summary>
        static void OnBackInheritancePropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e) {
            var element = d as FrameworkElement;
            if(element != null) {
                if(element.IsInVisualTree()) {
                    var parent = GetParentButton(d);
                    if(parent != null)
                        parent.SetValue(e.Property, e.NewValue);
                } else {
                    ResubscribeToLoaded(element);
                }
            }
        }
        static void ResubscribeToLoaded(FrameworkElement element) {
            // Removing before adding keeps a single Loaded subscription, however many times the
            // properties change before loading.
            element.Loaded -= OnSourceLoaded;
            element.Loaded += OnSourceLoaded;
        }
        static void OnSourceLoaded(object sender, RoutedEventArgs e) {
            ((FrameworkElement)sender).Loaded -= OnSourceLoaded;
            var parent = GetParentButton(sender);
            if(parent != null) {
                SetAllowHandleMouse(parent, GetAllowHandleMouse((DependencyObject)sender));
                SetEventGroup(parent, GetEventGroup((DependencyObject)sender));
            }
        }
        static void OnSignalPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e) {
            // An old value of null means this is the first assignment, which registers the
            // element. Setting the value back to null unregisters it. Removing before adding keeps
            // a single Loaded/Unloaded pair, and none once unregistered.
            if(e.OldValue == null)
                destinationsList.Add(d);
            var item = d as FrameworkElement;
            if(item != null) {
                item.Unloaded -= OnElementUnloaded;
                item.Loaded -= OnElementLoaded;
                if(e.NewValue != null) {
                    item.Unloaded += new RoutedEventHandler(OnElementUnloaded);
                    item.Loaded += new RoutedEventHandler(OnElementLoaded);
                }
            }
            if(e.NewValue == null)
                destinationsList.Remove(d);
        }
        /// <summary>
        /// Re-adds an element that was unloaded and loaded again; the Contains check avoids a
        /// duplicate when registration already added it.
        /// </summary>
        static void OnElementLoaded(object sender, RoutedEventArgs e) {
            if(!destinationsList.Contains(sender as DependencyObject)) {
                destinationsList.Add((DependencyObject)sender);
            }
        }
        static void OnElementUnloaded(object sender, RoutedEventArgs e) {
            destinationsList.Remove(sender as DependencyObject);
        }
        /// <summary>
        /// Reacts only to presses. The source is the button that contains the original source, or
        /// the original source itself when there is none. Toggling between true and false never
        /// changes the list (only null does), so the loop can set values while enumerating it.
        /// </summary>
        static void OnRootElementClick(object sender, MouseButtonEventArgs e) {
            if(e.ButtonState == MouseButtonState.Released)
                return;
            var owner = GetParentButton(e.OriginalSource);
            DependencyObject sourceElement = owner == null ? e.OriginalSource as DependencyObject : owner;
            foreach(var item in destinationsList) {
                // Example: a panel has SignalProperty true and AllowSomeOneHandleMouse true, and a
                // press lands outside it on a button with AllowHandleMouse true and the same
                // EventGroup. The panel is then left unchanged. With a different group, or with
                // either flag false, the panel flips to false.
                if(IsClickOutside(item as UIElement, e) && GetSignalAllowed(item) && !IsOtherOneShouldHandle(item, sourceElement))
                    SetSignalProperty(item, !GetSignalProperty(item));
            }
        }
        static bool IsClickOutside(UIElement item, MouseButtonEventArgs e) {
            return !SimpleHitTestHelper.IsHitTest(item, e.GetPosition(RootElementHelper.RootVisual));
        }
        static bool IsOtherOneShouldHandle(DependencyObject item, DependencyObject sourceElement) {
            // Two null EventGroups also count as the same group.
            return GetAllowSomeOneHandleMouse(item) && GetAllowHandleMouse(sourceElement) && AreInSameGroup(item, sourceElement);
        }
        static bool AreInSameGroup(DependencyObject item, DependencyObject sourceItem) {
            return GetEventGroup(item) == GetEventGroup(sourceItem);
        }
        static FrameworkElement GetParentButton(object eventSource) {
            if(!(eventSource is System.Windows.Controls.Primitives.ButtonBase)) {
                return TryFindParentButton(eventSource as FrameworkElement);
            }
            return eventSource as FrameworkElement;
        }
        /// <summary>
        /// Starts from the parent, not the child itself. Follows the logical parent when there is
        /// one, else the visual parent, and returns null once a parent is not a FrameworkElement.
        /// </summary>
        static FrameworkElement TryFindParentButton(FrameworkElement child) {
            if(child == null) {
                return null;
            }
            if(child.Parent == null)
                child = VisualTreeHelper.GetParent(child) as FrameworkElement;
            else
                child = child.Parent as FrameworkElement;
            if(!(child is System.Windows.Controls.Primitives.ButtonBase)) {
                return TryFindParentButton(child);
            }
            else {
                return child;
            }
        }
        #endregion
    }
    public class SimpleHitTestHelper {
        public static bool IsHitTest(UIElement element, Point point) {
            return GetRelativeElementRect(element, RootElementHelper.RootVisual).Contains(point);
        }
        /// <summary>
        /// TransformBounds returns the axis-aligned box around the transformed rectangle, so a
        /// rotated element's box covers more than the element.
        /// </summary>
        public static Rect GetRelativeElementRect(UIElement element, UIElement parent) {
            var transform = element.TransformToVisual(parent);
            return transform.TransformBounds(new Rect(new Point(0, 0), element.RenderSize));
        }
    }
}
