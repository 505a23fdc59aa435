// Stand-in for DevExpress.Xpf.Core.ItemsAttachedBehaviorCore (the DevExpress item generator that
// turns an ItemsSource into elements of a custom items control): only what DemoBase calls.
using System;
using System.Collections;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.Core {
    /// <summary>
    /// One instance per control, kept in the control's behavior property. It builds an element
    /// for every source item (the item's template root when that is a TItem, otherwise a created
    /// item showing the template), gives it the item as DataContext and follows source changes.
    /// </summary>
    public class ItemsAttachedBehaviorCore<TControl, TItem> where TControl : FrameworkElement where TItem : UIElement {
        readonly TControl control;
        readonly DependencyProperty itemTemplateProperty, itemTemplateSelectorProperty, itemContainerStyleProperty;
        readonly Func<TControl, IList> getTarget;
        readonly Func<TControl, TItem> createItem;
        readonly Action<int, object> addItem;
        readonly Action<TItem, object> setUpItem;
        IEnumerable source;

        ItemsAttachedBehaviorCore(TControl control, DependencyProperty itemTemplateProperty, DependencyProperty itemTemplateSelectorProperty,
            DependencyProperty itemContainerStyleProperty, Func<TControl, IList> getTarget, Func<TControl, TItem> createItem,
            Action<int, object> addItem, Action<TItem, object> setUpItem) {
            this.control = control;
            this.itemTemplateProperty = itemTemplateProperty;
            this.itemTemplateSelectorProperty = itemTemplateSelectorProperty;
            this.itemContainerStyleProperty = itemContainerStyleProperty;
            this.getTarget = getTarget;
            this.createItem = createItem;
            this.addItem = addItem;
            this.setUpItem = setUpItem;
        }
        public static void OnItemsSourcePropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e, DependencyProperty behaviorProperty,
            DependencyProperty itemTemplateProperty, DependencyProperty itemTemplateSelectorProperty, DependencyProperty itemContainerStyleProperty,
            Func<TControl, IList> getTarget, Func<TControl, TItem> createItem, Action<int, object> addItem, Action<TItem, object> setUpItem) {
            TControl control = (TControl)d;
            var behavior = (ItemsAttachedBehaviorCore<TControl, TItem>)control.GetValue(behaviorProperty);
            if(behavior == null) {
                behavior = new ItemsAttachedBehaviorCore<TControl, TItem>(control, itemTemplateProperty, itemTemplateSelectorProperty,
                    itemContainerStyleProperty, getTarget, createItem, addItem, setUpItem);
                control.SetValue(behaviorProperty, behavior);
            }
            behavior.SetSource((IEnumerable)e.NewValue);
        }
        /// <summary>A new template or selector rebuilds every element.</summary>
        public static void OnItemsGeneratorTemplatePropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e, DependencyProperty behaviorProperty) {
            var behavior = (ItemsAttachedBehaviorCore<TControl, TItem>)d.GetValue(behaviorProperty);
            if(behavior != null) behavior.Populate();
        }
        void SetSource(IEnumerable newSource) {
            INotifyCollectionChanged oldNotify = source as INotifyCollectionChanged;
            if(oldNotify != null) oldNotify.CollectionChanged -= OnSourceCollectionChanged;
            source = newSource;
            INotifyCollectionChanged newNotify = source as INotifyCollectionChanged;
            if(newNotify != null) newNotify.CollectionChanged += OnSourceCollectionChanged;
            Populate();
        }
        void Populate() {
            IList target = getTarget(control);
            target.Clear();
            if(source == null) return;
            int index = 0;
            foreach(object item in source) Insert(target, index++, item);
        }
        void OnSourceCollectionChanged(object sender, NotifyCollectionChangedEventArgs e) {
            IList target = getTarget(control);
            switch(e.Action) {
                case NotifyCollectionChangedAction.Add:
                    for(int i = 0; i < e.NewItems.Count; i++) Insert(target, e.NewStartingIndex + i, e.NewItems[i]);
                    break;
                case NotifyCollectionChangedAction.Remove:
                    for(int i = 0; i < e.OldItems.Count; i++) target.RemoveAt(e.OldStartingIndex);
                    break;
                case NotifyCollectionChangedAction.Replace:
                    for(int i = 0; i < e.NewItems.Count; i++) {
                        target.RemoveAt(e.NewStartingIndex + i);
                        Insert(target, e.NewStartingIndex + i, e.NewItems[i]);
                    }
                    break;
                default:
                    Populate();
                    break;
            }
        }
        void Insert(IList target, int index, object item) {
            TItem element = CreateElement(item);
            target.Insert(index, element);
            if(addItem != null) addItem(index, item);
        }
        TItem CreateElement(object item) {
            DataTemplate template = null;
            DataTemplateSelector selector = itemTemplateSelectorProperty == null ? null : (DataTemplateSelector)control.GetValue(itemTemplateSelectorProperty);
            if(selector != null) template = selector.SelectTemplate(item, control);
            if(template == null && itemTemplateProperty != null) template = (DataTemplate)control.GetValue(itemTemplateProperty);
            TItem element = template == null ? null : template.LoadContent() as TItem;
            if(element == null) {
                element = createItem(control);
                if(template != null) SetContentTemplate(element, template);
            }
            FrameworkElement fe = element as FrameworkElement;
            if(fe != null) {
                fe.DataContext = item;
                if(itemContainerStyleProperty != null) {
                    Style style = control.GetValue(itemContainerStyleProperty) as Style;
                    if(style != null) fe.Style = style;
                }
            }
            if(setUpItem != null) setUpItem(element, item);
            return element;
        }
        static void SetContentTemplate(TItem element, DataTemplate template) {
            DependencyPropertyDescriptor descriptor = DependencyPropertyDescriptor.FromName("ContentTemplate", element.GetType(), element.GetType());
            if(descriptor != null) element.SetValue(descriptor.DependencyProperty, template);
        }
    }
}
