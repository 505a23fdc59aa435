/*
 * Defines an items control whose generated children are created by the subclass, plus a string
 * converter for `CustomToolTip`. The generic base registers the `ItemTemplate`,
 * `ItemTemplateSelector` and `ItemsSource` properties in its static constructor. It hands their
 * changes to `ItemsAttachedBehaviorCore`, with a private `ItemsAttachedBehavior` property as the
 * place the helper keeps its state. `CustomPanelItemsControl` fixes the item type to `UIElement`
 * and produces a `ContentPresenter` per item.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media.Animation;
using System.Windows.Threading;
using System.Windows.Automation.Peers;
using System.Windows.Automation.Provider;
using DevExpress.Xpf.Core;
using DevExpress.DemoData.Services;

namespace DevExpress.Xpf.DemoBase.Helpers {
	/// <summary>
	/// Subclasses only supply `CreateItem`; the rest of item generation is driven by the change
	/// callbacks wired up in the static constructor.
	/// </summary>
	public abstract class CustomPanelItemsControlBase<TItem> : CustomPanelItemsControlBaseCore where TItem : UIElement {
		/// <summary>
		/// Private slot handed to every callback so the shared helper can keep its per-control
		/// state on the control itself.
		/// </summary>
		static readonly DependencyProperty ItemsAttachedBehaviorProperty;
		static CustomPanelItemsControlBase() {
			var ownerType = typeof(CustomPanelItemsControlBase<TItem>);
			ItemsAttachedBehaviorProperty = DependencyProperty.Register("ItemsAttachedBehavior", typeof(Object), ownerType,
				new PropertyMetadata(null));
			// Template and selector changes go through the same helper callback as each other,
			// with the same state property.
			ItemTemplateProperty = DependencyProperty.Register("ItemTemplate", typeof(DataTemplate), ownerType,
				new PropertyMetadata(null, (d, e) => ItemsAttachedBehaviorCore<CustomPanelItemsControlBase<TItem>, TItem>.OnItemsGeneratorTemplatePropertyChanged(d, e, ItemsAttachedBehaviorProperty)));
			ItemTemplateSelectorProperty = DependencyProperty.Register("ItemTemplateSelector", typeof(DataTemplateSelector), ownerType,
				new PropertyMetadata(null, (d, e) => ItemsAttachedBehaviorCore<CustomPanelItemsControlBase<TItem>, TItem>.OnItemsGeneratorTemplatePropertyChanged(d, e, ItemsAttachedBehaviorProperty)));
			// The source callback also receives both template properties, the `Items` collection
			// to fill, and `CreateItem` as the factory for each new child.
			ItemsSourceProperty = DependencyProperty.Register("ItemsSource", typeof(IEnumerable), ownerType,
				new PropertyMetadata(null, (d, e) => ItemsAttachedBehaviorCore<CustomPanelItemsControlBase<TItem>, TItem>.OnItemsSourcePropertyChanged(d, e, ItemsAttachedBehaviorProperty, ItemTemplateProperty, ItemTemplateSelectorProperty, null,
					c => c.Items, c => c.CreateItem(), null, null)));
		}

		#region public abstract
		/// <summary>
		/// Called once per generated child through the factory delegate passed in the `ItemsSource`
		/// registration.
		/// </summary>
		protected abstract TItem CreateItem();
		#endregion

		#region public DataTemplate ItemTemplate
		public static readonly DependencyProperty ItemTemplateProperty;
		public DataTemplate ItemTemplate {
			get { return (DataTemplate)GetValue(ItemTemplateProperty); }
			set { SetValue(ItemTemplateProperty, value); }
		}
		#endregion public DataTemplate ItemTemplate

		#region public DataTemplateSelector ItemTemplateSelector
		public static readonly DependencyProperty ItemTemplateSelectorProperty;
		public DataTemplateSelector ItemTemplateSelector {
			get { return (DataTemplateSelector)GetValue(ItemTemplateSelectorProperty); }
			set { SetValue(ItemTemplateSelectorProperty, value); }
		}
		#endregion public DataTemplateSelector ItemTemplateSelector

		#region public IEnumerable ItemsSource
		public static readonly DependencyProperty ItemsSourceProperty;
		public IEnumerable ItemsSource {
			get { return (IEnumerable)GetValue(ItemsSourceProperty); }
			set { SetValue(ItemsSourceProperty, value); }
		}
		#endregion public IEnumerable ItemsSource
	}

	public abstract class CustomPanelItemsControl : CustomPanelItemsControlBase<UIElement> {
		protected override UIElement CreateItem() {
			ContentPresenter item = new ContentPresenter();
			// The presenter shows its own `DataContext` as its content. So if a data object such
			// as a Person is set as its data context, the presenter displays that Person through
			// the applicable template.
			item.SetBinding(ContentPresenter.ContentProperty, new Binding("DataContext") { Source = item });
			return item;
		}
	}
	#region CustomToolTip
	/// <summary>
	/// Lets a `CustomToolTip` be given as plain text, for example from a XAML attribute.
	/// </summary>
	public class CustomToolTipConverter : TypeConverter {
		public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType) {
			if(sourceType == typeof(string))
				return true;
			return base.CanConvertFrom(context, sourceType);
		}
		public override object ConvertFrom(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value) {
			string tip = value as string;
			// Only non-empty text becomes a tool tip with `StringContent` set. Null or "" fall
			// through to the base converter, which does not convert them.
			if(!string.IsNullOrEmpty(tip))
				return new CustomToolTip() { StringContent = tip };
			return base.ConvertFrom(context, culture, value);
		}
		public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type destinationType) {
			// Converting back to text returns the tool tip's `Content`.
			if(destinationType == typeof(string))
				return ((CustomToolTip)value).Content;
			return base.ConvertTo(context, culture, value, destinationType);
		}
	}
	#endregion CustomToolTip
}
