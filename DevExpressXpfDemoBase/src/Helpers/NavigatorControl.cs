/*
 * Lists navigator items and keeps one of them selected, matching items to the selection by their
 * DataContext. Clicking a NavigatorItemControl sets SelectedItem to that item's DataContext. The
 * SelectedItem change callback clears IsSelected on the old item, sets it on the new one, then
 * raises SelectedItemChanged. Items that load after the selection is set sync their own IsSelected
 * when they load. GroupHead, GroupTail and GroupSpace are only stored here and are not read by
 * this class.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DevExpress.Xpf.Core;

namespace DevExpress.Xpf.DemoBase.Helpers {
	public class NavigatorControl : CustomPanelItemsControlBase<NavigatorItemControlBase> {
		public static readonly DependencyProperty SelectedItemProperty;
		public static readonly DependencyProperty GroupHeadProperty;
		public static readonly DependencyProperty GroupTailProperty;
		public static readonly DependencyProperty GroupSpaceProperty;

		static NavigatorControl() {
			Type ownerType = typeof(NavigatorControl);
			// The callback runs only when the stored value changes, so clicking the already
			// selected item raises no event.
			SelectedItemProperty = DependencyProperty.Register("SelectedItem", typeof(object), ownerType, new PropertyMetadata(null, (d, e) => { ((NavigatorControl)d).RaiseSelectedItemChanged(e); }));
			GroupHeadProperty = DependencyProperty.Register("GroupHead", typeof(int), ownerType, new PropertyMetadata(0));
			GroupTailProperty = DependencyProperty.Register("GroupTail", typeof(int), ownerType, new PropertyMetadata(0));
			GroupSpaceProperty = DependencyProperty.Register("GroupSpace", typeof(double), ownerType, new PropertyMetadata(0d));
		}
		public NavigatorControl() {
			DefaultStyleKey = typeof(NavigatorControl);
		}
		public object SelectedItem {
			get { return GetValue(SelectedItemProperty); }
			set { SetValue(SelectedItemProperty, value); }
		}
		public int GroupHead {
			get { return (int)GetValue(GroupHeadProperty); }
			set { SetValue(GroupHeadProperty, value); }
		}
		public int GroupTail {
			get { return (int)GetValue(GroupTailProperty); }
			set { SetValue(GroupTailProperty, value); }
		}
		public double GroupSpace {
			get { return (double)GetValue(GroupSpaceProperty); }
			set { SetValue(GroupSpaceProperty, value); }
		}
		public event DependencyPropertyChangedEventHandler SelectedItemChanged;
		protected override NavigatorItemControlBase CreateItem() {
			return new NavigatorItemControlBase();
		}
		/// <summary>
		/// Handlers attach only to items that are NavigatorItemControl. Other
		/// NavigatorItemControlBase items, such as NavigatorGroupControl, get no click or load
		/// handling.
		/// </summary>
		protected override void OnItemAdd(UIElement item) {
			base.OnItemAdd(item);
			NavigatorItemControl navigatorItemControl = item as NavigatorItemControl;
			if(navigatorItemControl != null) {
				navigatorItemControl.MouseLeftButtonDown += OnNavigatorItemControlMouseLeftButtonDown;
				navigatorItemControl.Loaded += OnNavigatorItemControlLoaded;
			}
		}
		/// <summary>
		/// The handlers are detached before the base removal, the reverse of the order in
		/// OnItemAdd.
		/// </summary>
		protected override void OnItemRemove(UIElement item) {
			NavigatorItemControl navigatorItemControl = item as NavigatorItemControl;
			if(navigatorItemControl != null) {
				navigatorItemControl.Loaded -= OnNavigatorItemControlLoaded;
				navigatorItemControl.MouseLeftButtonDown -= OnNavigatorItemControlMouseLeftButtonDown;
			}
			base.OnItemRemove(item);
		}
		/// <summary>
		/// A linear scan using static Equals, so null DataContext and null content match each
		/// other. If several items share equal content, the first wins. Returns null when nothing
		/// matches.
		/// </summary>
		protected NavigatorItemControl GetItemByContent(object content) {
			foreach(NavigatorItemControlBase item in Items) {
				NavigatorItemControl navigatorItemControl = item as NavigatorItemControl;
				if(navigatorItemControl != null && Equals(navigatorItemControl.DataContext, content)) {
					return navigatorItemControl;
				}
			}
			return null;
		}
		/// <summary>
		/// Needed because SelectedItem may be set before this item exists, when the change callback
		/// cannot find it. For example, if SelectedItem is A and A's item loads later, the item
		/// sets IsSelected to true here.
		/// </summary>
		void OnNavigatorItemControlLoaded(object sender, RoutedEventArgs e) {
			NavigatorItemControl navigatorItemControl = (NavigatorItemControl)sender;
			var content = navigatorItemControl.DataContext;
			navigatorItemControl.IsSelected = Equals(content, SelectedItem);
		}
		void OnNavigatorItemControlMouseLeftButtonDown(object sender, MouseButtonEventArgs e) {
			NavigatorItemControl navigatorItemControl = (NavigatorItemControl)sender;
			SelectedItem = navigatorItemControl.DataContext;
		}
		/// <summary>
		/// Switching from A to B sets A's item to false and B's item to true. A null side is
		/// skipped, and the event is raised even when neither item is found.
		/// </summary>
		private void RaiseSelectedItemChanged(DependencyPropertyChangedEventArgs e) {
			if(e.OldValue != null) {
				NavigatorItemControl navigatorItemControl = GetItemByContent(e.OldValue);
				if(navigatorItemControl != null) {
					navigatorItemControl.IsSelected = false;
				}
			}
			if(e.NewValue != null) {
				NavigatorItemControl navigatorItemControl = GetItemByContent(e.NewValue);
				if(navigatorItemControl != null) {
					navigatorItemControl.IsSelected = true;
				}
			}
			if(SelectedItemChanged != null) {
				SelectedItemChanged(this, e);
			}
		}
	}
}
