/*
 * Wraps a templated toolbar that holds Demo, Code and Xaml radio items, Prev, Next and Navigator
 * simple items, and a Themes check item. The SelectedView dependency property and the radio items
 * follow each other both ways. Changing the property selects the matching item, and selecting an
 * item sets the property unless the AllowChangeView callback refuses, in which case the last
 * accepted item is selected again. Clicks on the simple items are forwarded as the
 * PrevItemSelected, NextItemSelected and NavigatorItemSelected events. A DisableAllItems call made
 * before the template exists is remembered and applied once the parts are found.
 */
using System;
using System.Windows;
using DevExpress.Xpf.DemoBase.Helpers;
using DevExpress.Xpf.Core;
namespace DevExpress.Xpf.DemoBase.DemoBase {
	public class DemoToolbarControl : DemoBasePartUniversalControl, Layout.IMaximized {
		public static readonly DependencyProperty IsAboutItemCheckedProperty = DependencyProperty.Register(
			"IsAboutItemChecked", typeof(bool), typeof(DemoToolbarControl), new PropertyMetadata(false));
		/// <summary>
		/// Defaults to Demo; its change callback moves the toolbar selection to the matching radio
		/// item.
		/// </summary>
		public static readonly DependencyProperty SelectedViewProperty = DependencyProperty.Register(
			"SelectedView", typeof(DemoModuleView), typeof(DemoToolbarControl), new PropertyMetadata(DemoModuleView.Demo, (d, e) => ((DemoToolbarControl)d).RaiseSelectedViewChanged(e)));
		/// <summary>
		/// Nullable on purpose: while it is null, UpdateThemesButtonVisibility leaves
		/// ThemesButtonVisibility unchanged.
		/// </summary>
		public static readonly DependencyProperty AllowThemeSwitchingProperty = DependencyProperty.Register(
			"AllowThemeSwitching", typeof(bool?), typeof(DemoToolbarControl), new PropertyMetadata(null, (d, e) => ((DemoToolbarControl)d).RaiseAllowThemeSwitchingChanged(e)));
		/// <summary>
		/// Private, default Collapsed, and written only by UpdateThemesButtonVisibility.
		/// </summary>
		static readonly DependencyProperty ThemesButtonVisibilityProperty = DependencyProperty.Register(
			"ThemesButtonVisibility", typeof(Visibility), typeof(DemoToolbarControl), new PropertyMetadata(Visibility.Collapsed));
		/// <summary>
		/// The change event carries no value, so handlers must read CenterItemsDisplacement
		/// themselves.
		/// </summary>
		public static readonly DependencyProperty CenterItemsDisplacementProperty =
			DependencyProperty.Register("CenterItemsDisplacement", typeof(double), typeof(DemoToolbarControl), new PropertyMetadata(0.0, (d,e)=>((DemoToolbarControl)d).RaiseCenterItemsDisplacementChanged(e)));

		public DemoToolbarControl() {
			DefaultStyleKey = typeof(DemoToolbarControl);
		}
		public bool IsAboutItemChecked {
			get { return (bool)GetValue(IsAboutItemCheckedProperty); }
			set { SetValue(IsAboutItemCheckedProperty, value); }
		}
		public double CenterItemsDisplacement {
			get { return (double)GetValue(CenterItemsDisplacementProperty); }
			set { SetValue(CenterItemsDisplacementProperty, value); }
		}
		/// <summary>
		/// Asked on every radio item selection; when null, every view change is accepted.
		/// </summary>
		public AllowDelegate AllowChangeView { get; set; }
		/// <summary>
		/// The setter also recomputes themes button visibility; the backing field maximized is
		/// declared further down.
		/// </summary>
		public bool Maximized {
			get {
				return maximized;
			}
			set {
				maximized = value;
				UpdateThemesButtonVisibility(value);
			}
		}
		public event EventHandler PrevItemSelected;
		public event EventHandler NextItemSelected;
		public event EventHandler NavigatorItemSelected;
		public ToolbarSimpleItem NavigatorItem { get; private set; }
		private Toolbar toolbar;
		private ToolbarRadioItem demoItem;
		private ToolbarRadioItem codeItem;
		private ToolbarRadioItem xamlItem;
		private ToolbarSimpleItem prevItem;
		private ToolbarSimpleItem nextItem;
		private ToolbarCheckItem themeItem;
		/// <summary>
		/// Last radio item whose selection was accepted; BackToCurrent restores it when a change is
		/// refused.
		/// </summary>
		private ToolbarRadioItem currentItem;
		/// <summary>
		/// Records enable/disable requests made while toolbar is still null;
		/// OnApplyTemplateOverride replays only the disabled state.
		/// </summary>
		private bool itemsIsDisabled;
		public void EnableAllItems() {
			if (toolbar == null) {
				itemsIsDisabled = false;
				return;
			}
			toolbar.EnableAllItems();
		}
		public void DisableAllItems() {
			if (toolbar == null) {
				itemsIsDisabled = true;
				return;
			}
			toolbar.DisableAllItems();
		}
		public DemoModuleView SelectedView {
			get { return (DemoModuleView)GetValue(SelectedViewProperty); }
			set { SetValue(SelectedViewProperty, value); }
		}
		public bool? AllowThemeSwitching {
			get { return (bool?)GetValue(AllowThemeSwitchingProperty); }
			set { SetValue(AllowThemeSwitchingProperty, value); }
		}
		Visibility ThemesButtonVisibility {
			get { return (Visibility)GetValue(ThemesButtonVisibilityProperty); }
			set { SetValue(ThemesButtonVisibilityProperty, value); }
		}
		bool maximized;
		public event EventHandler CenterItemsDisplacementChanged;
		/// <summary>
		/// Before the template is applied there is no toolbar to move the selection in.
		/// </summary>
		private void RaiseSelectedViewChanged(DependencyPropertyChangedEventArgs e) {
			if(toolbar == null)
				return;
			// Any value other than Code or Xaml, including Demo, selects the Demo item.
			switch ((DemoModuleView)e.NewValue) {
				case DemoModuleView.Code:
					toolbar.SelectRadioItem(codeItem, false);
					break;
				case DemoModuleView.Xaml:
					toolbar.SelectRadioItem(xamlItem, false);
					break;
				default:
					toolbar.SelectRadioItem(demoItem, false);
					break;
			}
		}
		/// <summary>
		/// Uses the current Maximized flag, so visibility comes out right whichever of the two
		/// values changes first.
		/// </summary>
		private void RaiseAllowThemeSwitchingChanged(DependencyPropertyChangedEventArgs e) {
			UpdateThemesButtonVisibility(Maximized);
		}
		void BackToCurrent() {
			if(currentItem != null)
				toolbar.SelectRadioItem(currentItem, false);
		}
		private void OnRadioItemSelected(ToolbarRadioItem selectedItem, DemoModuleView neededView) {
			// A null sender accepts the change without asking. Example: the user picks Code while
			// AllowChangeView returns false, so SelectedView stays Demo and the previous item is
			// reselected. Setting SelectedView runs its change callback, which selects the
			// matching item.
			if(selectedItem == null || AllowChangeView == null || AllowChangeView()) {
				SelectedView = neededView;
				currentItem = selectedItem;
				return;
			}
			BackToCurrent();
		}
		private void OnSimpleItemSelected(EventHandler eventHandler) {
			if(eventHandler != null)
				eventHandler(this, EventArgs.Empty);
		}
		void UpdateThemesButtonVisibility(bool isMaximized) {
			// Visible only when maximized and switching is allowed. For example, Maximized true
			// with AllowThemeSwitching false gives Collapsed.
			if(AllowThemeSwitching != null)
				ThemesButtonVisibility = isMaximized && AllowThemeSwitching.Value ? Visibility.Visible : Visibility.Collapsed;
		}
		void RaiseCenterItemsDisplacementChanged(DependencyPropertyChangedEventArgs e) {
			if(CenterItemsDisplacementChanged != null)
				CenterItemsDisplacementChanged(this, EventArgs.Empty);
		}
		/// <summary>
		/// Finds every named part by casting, so a missing part makes the Selected subscriptions
		/// below throw. Each template application subscribes the parts it finds at that time.
		/// </summary>
		protected override void OnApplyTemplateOverride() {
			base.OnApplyTemplateOverride();
			toolbar = (Toolbar)GetTemplateChild("Toolbar");
			demoItem = (ToolbarRadioItem)GetTemplateChild("DemoItem");
			codeItem = (ToolbarRadioItem)GetTemplateChild("CodeItem");
			xamlItem = (ToolbarRadioItem)GetTemplateChild("XamlItem");
			prevItem = (ToolbarSimpleItem)GetTemplateChild("PrevItem");
			nextItem = (ToolbarSimpleItem)GetTemplateChild("NextItem");
			NavigatorItem = (ToolbarSimpleItem)GetTemplateChild("NavigatorItem");
			themeItem = (ToolbarCheckItem)GetTemplateChild("ThemesItem");
			// Replays a DisableAllItems call made before the toolbar existed.
			if(itemsIsDisabled)
				toolbar.DisableAllItems();
			// Resets to the Demo item whatever SelectedView currently holds.
			currentItem = demoItem;
			demoItem.Selected += (s, e) => OnRadioItemSelected(s as ToolbarRadioItem, DemoModuleView.Demo);
			codeItem.Selected += (s, e) => OnRadioItemSelected(s as ToolbarRadioItem, DemoModuleView.Code);
			xamlItem.Selected += (s, e) => OnRadioItemSelected(s as ToolbarRadioItem, DemoModuleView.Xaml);
			prevItem.Selected += (s, e) => OnSimpleItemSelected(PrevItemSelected);
			nextItem.Selected += (s, e) => OnSimpleItemSelected(NextItemSelected);
			NavigatorItem.Selected += (s, e) => OnSimpleItemSelected(NavigatorItemSelected);
		}
		void OnToolbarCenterItemsDisplacementChanged(object sender, EventArgs e) {
			if(CenterItemsDisplacementChanged != null)
				CenterItemsDisplacementChanged(this, EventArgs.Empty);
		}
		/// <summary>
		/// These three throw NullReferenceException if called before the template is applied,
		/// because the items are still null.
		/// </summary>
		internal void SelectDemoItem() {
			demoItem.Select();
		}
		internal void SelectCodeItem() {
			codeItem.Select();
		}
		internal void SelectXamlItem() {
			xamlItem.Select();
		}
	}
}
