/*
 * Shows one item at a time by stacking a `Grid` for each item in the template part named "Panel".
 * All of them start fully transparent, and the `SelectedItem`'s grid is made opaque. Panel
 * children are rebuilt whenever `Items` is replaced, an observable `Items` collection changes, or
 * the template is applied. Child index therefore always matches item index. Until the template
 * supplies the panel, every update and selection call does nothing.
 */
using DevExpress.Xpf.Core.Shortcuts;
using System.Collections;
using System.Collections.Specialized;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers {
	public class ItemsSandwichPresenter : Control {
		public static readonly DependencyProperty ItemsProperty = DependencyProperty.Register("Items", typeof(IList), typeof(ItemsSandwichPresenter),
			new PropertyMetadata(null, (d, e) => ((ItemsSandwichPresenter)d).RaiseItemsChanged(e)));
		public static readonly DependencyProperty ItemTemplateProperty = DependencyProperty.Register("ItemTemplate", typeof(DataTemplate), typeof(ItemsSandwichPresenter),
			new PropertyMetadata(null));
		public static readonly DependencyProperty SelectedItemProperty = DependencyProperty.Register("SelectedItem", typeof(object), typeof(ItemsSandwichPresenter),
			new PropertyMetadata(null, (d, e) => ((ItemsSandwichPresenter)d).RaiseSelectedItemChanged(e)));
		Panel panel;
		public ItemsSandwichPresenter() {
			this.DefaultStyleKey = typeof(ItemsSandwichPresenter);
		}
		public IList Items {
			get { return (IList)GetValue(ItemsProperty); }
			set { SetValue(ItemsProperty, value); }
		}
		public DataTemplate ItemTemplate {
			get { return (DataTemplate)GetValue(ItemTemplateProperty); }
			set { SetValue(ItemTemplateProperty, value); }
		}
		public object SelectedItem {
			get { return GetValue(SelectedItemProperty); }
			set { SetValue(SelectedItemProperty, value); }
		}
		void RaiseItemsChanged(DependencyPropertyChangedEventArgs e) {
			// The handler moves from the old collection to the new one, so a replaced list no
			// longer triggers rebuilds of this control.
			var oldCollection = e.OldValue as INotifyCollectionChanged;
			var newCollection = e.NewValue as INotifyCollectionChanged;
			if(oldCollection != null)
				oldCollection.CollectionChanged -= OnItemsCollectionChanged;
			if(newCollection != null)
				newCollection.CollectionChanged += OnItemsCollectionChanged;
			Update();
		}
		void OnItemsCollectionChanged(object sender, NotifyCollectionChangedEventArgs e) {
			Update();
		}
		/// <summary>
		/// Rebuilds from scratch and reapplies the current selection. A collection change therefore
		/// never leaves the selected item hidden.
		/// </summary>
		void Update() {
			if(panel == null) return;
			panel.Children.Clear();
			if(Items == null) return;
			foreach(var item in Items) {
				var presenter = new ContentPresenter() { ContentTemplate = ItemTemplate, Content = item };
				// Every item starts invisible. Only the selection step below reveals one.
				var grid = new Grid() { Opacity = 0d };
				grid.Children.Add(presenter);
				panel.Children.Add(grid);
			}
			SelectItem(SelectedItem);
		}
		/// <summary>
		/// Hides the previous selection before showing the new one. Selecting the same object twice
		/// therefore ends visible.
		/// </summary>
		void RaiseSelectedItemChanged(DependencyPropertyChangedEventArgs e) {
			UnselectItem(e.OldValue);
			SelectItem(e.NewValue);
		}
		void UnselectItem(object item) {
			if(panel == null) return;
			var index = GetIndex(item);
			if(index >= 0)
				panel.Children[index].Opacity = 0d;
		}
		void SelectItem(object item) {
			if(panel == null) return;
			var index = GetIndex(item);
			if(index >= 0)
				panel.Children[index].Opacity = 1d;
		}
		/// <summary>
		/// Matches by reference and returns the first match, so with duplicates only the first copy
		/// is shown. Null, a missing list or an absent item give -1, and the caller then skips it.
		/// </summary>
		int GetIndex(object item) {
			if(item == null || Items == null) return -1;
			for(int i = 0; i < Items.Count; i++) {
				if(Items[i] == item)
					return i;
			}
			return -1;
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			// Requires a template part named "Panel" that is a `Panel`. It is fetched here and
			// items are filled in at once.
			panel = (Panel)GetTemplateChild("Panel");
			Update();
		}
	}
}
