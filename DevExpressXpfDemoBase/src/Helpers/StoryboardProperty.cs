/*
 * Registers Storyboard-typed dependency properties whose coerce step replaces every non-null value
 * with its clone. Each owner therefore holds its own copy of a storyboard set from a shared style
 * or resource.
 */
using System;
using System.Windows.Media.Animation;
using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class StoryboardProperty {
        public static DependencyProperty Register(string name, Type ownerType, object defaultValue, PropertyChangedCallback propertyChangedCallback = null) {
            return DependencyProperty.Register(name, typeof(Storyboard), ownerType, new PropertyMetadata(defaultValue, propertyChangedCallback, CoerceStoryboard));
        }
        static object CoerceStoryboard(DependencyObject d, object source) {
            Storyboard storyboard = (Storyboard)source;
            if (storyboard != null) return storyboard.Clone();
            return null;
        }
    }
}
