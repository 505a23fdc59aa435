// Stand-in for DevExpress.Xpf.Core (DevExpress WPF core library, not served by any registry):
// only the members that DevExpress.Xpf.DemoBase calls, written from its callers.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace DevExpress.Xpf.Core {
    /// <summary>A named visual theme; the registry holds every theme the application knows.</summary>
    public class Theme {
        static readonly List<Theme> themes = new List<Theme>();
        public static readonly Theme Office2007Silver = RegisterStandard("Office2007Silver");
        /// <summary>The theme of controls that have no theme name set.</summary>
        public static readonly Theme Default = Office2007Silver;

        static Theme RegisterStandard(string name) {
            Theme theme = new Theme(name) { IsStandard = true };
            RegisterTheme(theme);
            return theme;
        }
        public Theme(string name) {
            if(string.IsNullOrEmpty(name)) throw new ArgumentException("A theme needs a name.", "name");
            Name = name;
        }
        public string Name { get; private set; }
        public bool IsStandard { get; set; }
        public static ReadOnlyCollection<Theme> Themes { get { return themes.AsReadOnly(); } }
        /// <summary>A theme whose name is already registered replaces the old entry.</summary>
        public static void RegisterTheme(Theme theme) {
            if(theme == null) throw new ArgumentNullException("theme");
            Theme old = FindTheme(theme.Name);
            if(old != null) themes.Remove(old);
            themes.Add(theme);
        }
        public static Theme FindTheme(string name) {
            foreach(Theme theme in themes)
                if(string.Equals(theme.Name, name, StringComparison.Ordinal)) return theme;
            return null;
        }
        public override string ToString() { return Name; }
    }
    /// <summary>Theme name as an inherited attached property: set on a root, it reaches every descendant.</summary>
    public static class ThemeManager {
        public static readonly DependencyProperty ThemeNameProperty = DependencyProperty.RegisterAttached("ThemeName", typeof(string), typeof(ThemeManager),
            new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.Inherits));
        public static void SetThemeName(DependencyObject d, string value) { d.SetValue(ThemeNameProperty, value); }
    }
    public class DXWindow : Window {
        public DXWindow() { }
    }
    /// <summary>Content control that shows its content only while expanded.</summary>
    public class DXExpander : ContentControl {
        public static readonly DependencyProperty IsExpandedProperty = DependencyProperty.Register("IsExpanded", typeof(bool), typeof(DXExpander),
            new PropertyMetadata(false, (d, e) => ((DXExpander)d).UpdateVisibility()));
        public DXExpander() { UpdateVisibility(); }
        public bool IsExpanded {
            get { return (bool)GetValue(IsExpandedProperty); }
            set { SetValue(IsExpandedProperty, value); }
        }
        void UpdateVisibility() { Visibility = IsExpanded ? Visibility.Visible : Visibility.Collapsed; }
    }
    public static class DependencyObjectExtensions {
        /// <summary>A data context for objects that are not framework elements (for example panel parameters).</summary>
        public static readonly DependencyProperty DataContextProperty = DependencyProperty.RegisterAttached("DataContext", typeof(object), typeof(DependencyObjectExtensions), new PropertyMetadata(null));
    }
    public static class FrameworkElementExtensions {
        /// <summary>True when the element has a visual parent or is the root of a presentation source.</summary>
        public static bool IsInVisualTree(this DependencyObject element) {
            if(element == null) return false;
            if(VisualTreeHelper.GetParent(element) != null) return true;
            return element is Visual && PresentationSource.FromVisual((Visual)element) != null;
        }
        /// <summary>Takes the element out of the panel, decorator or content control that holds it.</summary>
        public static void RemoveFromVisualTree(this FrameworkElement element) {
            if(element == null) return;
            DependencyObject parent = VisualTreeHelper.GetParent(element) ?? element.Parent;
            Panel panel = parent as Panel;
            if(panel != null) { panel.Children.Remove(element); return; }
            Decorator decorator = parent as Decorator;
            if(decorator != null) { if(decorator.Child == element) decorator.Child = null; return; }
            ContentControl contentControl = parent as ContentControl;
            if(contentControl != null && contentControl.Content == element) { contentControl.Content = null; return; }
            ContentPresenter presenter = parent as ContentPresenter;
            if(presenter != null && presenter.Content == element) presenter.Content = null;
        }
    }
    public static class SizeHelper {
        public static bool IsZero(Size size) {
            return size.Width == 0d && size.Height == 0d;
        }
    }
}
namespace DevExpress.Xpf.Core.HitTest {
    public static class HitTestHelper {
        /// <summary>
        /// Hit-tests topElement at position (in topElement coordinates) and reports whether the
        /// visual hit is element or one of its descendants.
        /// </summary>
        public static bool IsHitTest(UIElement element, UIElement topElement, Point position) {
            if(element == null || topElement == null) return false;
            HitTestResult result = VisualTreeHelper.HitTest(topElement, position);
            if(result == null) return false;
            for(DependencyObject current = result.VisualHit; current != null; current = VisualTreeHelper.GetParent(current)) {
                if(current == element) return true;
            }
            return false;
        }
    }
}
