/*
 * Builds the item types shown by the navigator. UniversalContentControl adds Content and
 * ContentTemplate to UniversalControl. NavigatorItemControlBase adds Group and a
 * CustomPanelChildParameters template, which is turned into a parameters object bound to the item
 * and handed to CustomPanel. NavigatorGroupControl only sets its own style key.
 * NavigatorItemControl keeps pressed and hover flags from mouse events, and with IsSelected
 * recomputes visual states in two independent groups whenever one of them changes.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Markup;
using DevExpress.Xpf.Core;

namespace DevExpress.Xpf.DemoBase.Helpers {
	[ContentProperty("Content")]
	public class UniversalContentControl : UniversalControl {
		public static readonly DependencyProperty ContentProperty;
		public static readonly DependencyProperty ContentTemplateProperty;
		static UniversalContentControl() {
			Type ownerType = typeof(UniversalContentControl);
			ContentProperty = DependencyProperty.Register("Content", typeof(object), ownerType, new PropertyMetadata(null));
			ContentTemplateProperty = DependencyProperty.Register("ContentTemplate", typeof(DataTemplate), ownerType, new PropertyMetadata(null));
		}
		/// <summary>
		/// This is a local value, so it outranks any HorizontalContentAlignment setter in a style.
		/// Only an explicit assignment or binding changes it.
		/// </summary>
		public UniversalContentControl() {
			HorizontalContentAlignment = System.Windows.HorizontalAlignment.Left;
		}
		public object Content {
			get { return GetValue(ContentProperty); }
			set { SetValue(ContentProperty, value); }
		}
		public DataTemplate ContentTemplate {
			get { return (DataTemplate)GetValue(ContentTemplateProperty); }
			set { SetValue(ContentTemplateProperty, value); }
		}
	}
	public class NavigatorItemControlBase : UniversalContentControl {
		public static readonly DependencyProperty GroupProperty;
		public static readonly DependencyProperty CustomPanelChildParametersProperty;
		static NavigatorItemControlBase() {
			Type ownerType = typeof(NavigatorItemControlBase);
			GroupProperty = DependencyProperty.Register("Group", typeof(object), ownerType, new PropertyMetadata(null));
			// The property is declared as a DataTemplate, and the change callback converts that
			// template into a CustomPanelChildParameters object.
			CustomPanelChildParametersProperty = DependencyProperty.Register("CustomPanelChildParameters", typeof(DataTemplate), ownerType, new PropertyMetadata(default(DataTemplate), (d, e) => { ((NavigatorItemControlBase)d).RaiseCustomPanelChildParametersChanged(e); }));
		}
		public object Group {
			get { return GetValue(GroupProperty); }
			set { SetValue(GroupProperty, value); }
		}
		public DataTemplate CustomPanelChildParameters {
			get { return (DataTemplate)GetValue(CustomPanelChildParametersProperty); }
			set { SetValue(CustomPanelChildParametersProperty, value); }
		}
		private void RaiseCustomPanelChildParametersChanged(DependencyPropertyChangedEventArgs e) {
			// The template is instantiated into a parameters object. If the helper returns null,
			// no binding is made, but null is still passed on to CustomPanel below.
			CustomPanelChildParameters customPanelChildParameters = XamlReaderHelper.CreateObjectFromTemplate<CustomPanelChildParameters>((DataTemplate)e.NewValue);
			if(customPanelChildParameters != null) {
				// A Binding with Source set to this and no Path binds the object's DataContext to
				// the item control itself. Bindings inside the parameters therefore resolve
				// against the item.
				BindingOperations.SetBinding(customPanelChildParameters, DevExpress.Xpf.Core.DependencyObjectExtensions.DataContextProperty, new Binding() { Source = this });
			}
			CustomPanel.SetCustomPanelChildParameters(this, customPanelChildParameters);
		}
	}
	[TemplatePart(Name = "ContentPresenter", Type = typeof(ContentPresenter))]
	public class NavigatorGroupControl : NavigatorItemControlBase {
		public NavigatorGroupControl() {
			DefaultStyleKey = typeof(NavigatorGroupControl);
		}
	}
	[TemplatePart(Name = "ContentPresenter", Type = typeof(ContentPresenter))]
	[TemplateVisualState(Name = "Normal", GroupName = "CommonStates")]
	[TemplateVisualState(Name = "Pressed", GroupName = "CommonStates")]
	[TemplateVisualState(Name = "MouseOver", GroupName = "CommonStates")]
	[TemplateVisualState(Name = "Unselected", GroupName = "SelectionStates")]
	[TemplateVisualState(Name = "Selected", GroupName = "SelectionStates")]
	public class NavigatorItemControl : NavigatorItemControlBase {
		public static readonly DependencyProperty IsSelectedProperty;
		/// <summary>
		/// The pressed and hover flags are set only by the mouse overrides below and read in
		/// GoToStateCore to pick the CommonStates state.
		/// </summary>
		bool isPressed;
		bool isMouseOver;
		static NavigatorItemControl() {
			Type ownerType = typeof(NavigatorItemControl);
			IsSelectedProperty = DependencyProperty.Register("IsSelected", typeof(bool), ownerType, new PropertyMetadata(false, (d, e) => { ((NavigatorItemControl)d).RaiseIsSelectedChanged(e); }));
		}
		public NavigatorItemControl() {
			DefaultStyleKey = typeof(NavigatorItemControl);
		}
		public bool IsSelected {
			get { return (bool)GetValue(IsSelectedProperty); }
			set { SetValue(IsSelectedProperty, value); }
		}
		protected override void OnMouseEnter(System.Windows.Input.MouseEventArgs e) {
			base.OnMouseEnter(e);
			this.isMouseOver = true;
			this.GoToState(true);
		}
		/// <summary>
		/// Leaving also clears the pressed flag, so dragging out with the button held shows Normal
		/// instead of Pressed.
		/// </summary>
		protected override void OnMouseLeave(System.Windows.Input.MouseEventArgs e) {
			base.OnMouseLeave(e);
			this.isPressed = false;
			this.isMouseOver = false;
			this.GoToState(true);
		}
		/// <summary>
		/// NavigatorControl also handles this item's MouseLeftButtonDown to select it. Here the
		/// only effect is the visual Pressed state.
		/// </summary>
		protected override void OnMouseLeftButtonDown(System.Windows.Input.MouseButtonEventArgs e) {
			base.OnMouseLeftButtonDown(e);
			this.isPressed = true;
			this.GoToState(true);
		}
		protected override void OnMouseLeftButtonUp(System.Windows.Input.MouseButtonEventArgs e) {
			base.OnMouseLeftButtonUp(e);
			this.isPressed = false;
			this.GoToState(true);
		}
		/// <summary>
		/// A selection change re-runs the state choice so that the SelectionStates group follows
		/// IsSelected.
		/// </summary>
		private void RaiseIsSelectedChanged(DependencyPropertyChangedEventArgs e) {
			GoToState(true);
		}
		/// <summary>
		/// The two groups are set independently. Pressed takes priority over MouseOver, which takes
		/// priority over Normal. For example, a hovered, pressed and selected item ends in both
		/// Pressed and Selected.
		/// </summary>
		protected override void GoToStateCore(bool useTransitions) {
			base.GoToStateCore(useTransitions);
			if(isPressed) {
				VisualStateManager.GoToState(this, "Pressed", useTransitions);
			} else if(isMouseOver) {
				VisualStateManager.GoToState(this, "MouseOver", useTransitions);
			} else {
				VisualStateManager.GoToState(this, "Normal", useTransitions);
			}
			if(IsSelected) {
				VisualStateManager.GoToState(this, "Selected", useTransitions);
			} else {
				VisualStateManager.GoToState(this, "Unselected", useTransitions);
			}
		}
	}
}
