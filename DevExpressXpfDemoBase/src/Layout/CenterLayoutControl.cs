/*
 * Lays out a main content area next to a side panel and an additional content area that slides in.
 * Each area is animated with storyboards that are supplied through properties. The side panel is
 * never set directly: a private PanelContent property is bound to the DeattachablePanel value
 * attached to the current MainContent, so replacing MainContent also replaces the panel.
 * Size-changed handlers on template parts, on the panel content and on the host container call
 * GeneralPartPlacement and UpdateAdditionalContentPosition. These shift the main content's general
 * part, and lift or scale the additional area. Template parts are looked up in
 * OnApplyTemplateOverride, and most handlers use those parts, so they expect the template to be
 * applied first.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using DevExpress.Xpf.DemoBase.Helpers;
using System.Windows.Controls.Primitives;
using System.Windows.Media.Animation;
using System.Windows.Shapes;
using System.Windows.Data;
using DevExpress.Xpf.Core;
using System.Windows.Media;
namespace DevExpress.Xpf.DemoBase.Layout {
	/// <summary>
	/// Maximizing forces the panel open and the additional area closed, and it remembers both
	/// states so that restoring can put them back.
	/// </summary>
	public class CenterLayoutControl : UniversalControl, IMaximized {
		/// <summary>
		/// Set on a MainContent element to name the element that becomes this control's
		/// PanelContent, through the binding built in the constructor.
		/// </summary>
		public static readonly DependencyProperty DeattachablePanelProperty = DependencyProperty.RegisterAttached("DeattachablePanel", typeof(FrameworkElement), typeof(CenterLayoutControl), new PropertyMetadata(null));
		public static void SetDeattachablePanel(FrameworkElement fe, FrameworkElement panel) {
			fe.SetValue(DeattachablePanelProperty, panel);
		}
		public static FrameworkElement GetDeattachablePanel(FrameworkElement fe) {
			return (FrameworkElement)fe.GetValue(DeattachablePanelProperty);
		}
		/// <summary>
		/// Set on a MainContent element to name the part whose left margin GeneralPartPlacement
		/// adjusts; without it, placement does nothing.
		/// </summary>
		public static readonly DependencyProperty GeneralPartProperty = DependencyProperty.RegisterAttached("GeneralPart", typeof(FrameworkElement), typeof(CenterLayoutControl), new PropertyMetadata(null));
		public static void SetGeneralPart(FrameworkElement fe, FrameworkElement panel) {
			fe.SetValue(GeneralPartProperty, panel);
		}
		public static FrameworkElement GetGeneralPart(FrameworkElement fe) {
			return (FrameworkElement)fe.GetValue(GeneralPartProperty);
		}
		/// <summary>
		/// Each non-null new value gets a one-shot Loaded handler, so its general part is placed
		/// once the content is loaded.
		/// </summary>
		public static readonly DependencyProperty MainContentProperty = DependencyProperty.Register("MainContent", typeof(FrameworkElement), typeof(CenterLayoutControl), new PropertyMetadata(null, (d, e) => {
			((CenterLayoutControl)d).RaiseMainContentChanged(e);
		}));
		public static readonly DependencyProperty HeaderContentProperty = DependencyProperty.Register("HeaderContent", typeof(object), typeof(CenterLayoutControl), new PropertyMetadata(null));
		public static readonly DependencyProperty BarContentProperty = DependencyProperty.Register("BarContent", typeof(object), typeof(CenterLayoutControl), new PropertyMetadata(null));
		public static readonly DependencyProperty AdditionalContentProperty = DependencyProperty.Register("AdditionalContent", typeof(object), typeof(CenterLayoutControl), new PropertyMetadata(null));
		public static readonly DependencyProperty AdditionalContentButtonProperty = DependencyProperty.Register("AdditionalContentButton", typeof(object), typeof(CenterLayoutControl), new PropertyMetadata(null));
		public static readonly DependencyProperty PanelButtonProperty = DependencyProperty.Register("PanelButton", typeof(object), typeof(CenterLayoutControl), new PropertyMetadata(null));
		public static readonly DependencyProperty PanelHeaderContentProperty = DependencyProperty.Register("PanelHeaderContent", typeof(object), typeof(CenterLayoutControl), new PropertyMetadata(null));
		/// <summary>
		/// Changing this unpins the panel border height, so the border can be measured again with
		/// or without the header.
		/// </summary>
		public static readonly DependencyProperty PanelHeaderVisibilityProperty = DependencyProperty.Register("PanelHeaderVisibility", typeof(Visibility), typeof(CenterLayoutControl), new PropertyMetadata(Visibility.Visible, (d, e) => {
			((CenterLayoutControl)d).RaisePanelHeaderVisibilityChanged(e);
		}));
		/// <summary>
		/// Before a storyboard of a show/hide pair starts, both are stopped, and the chosen one is
		/// retargeted to this control.
		/// </summary>
		public static readonly DependencyProperty ShowAdditionalContentStoryboardProperty = StoryboardProperty.Register("ShowAdditionalContentStoryboard", typeof(CenterLayoutControl), null, null);
		public static readonly DependencyProperty HideAdditionalContentStoryboardProperty = StoryboardProperty.Register("HideAdditionalContentStoryboard", typeof(CenterLayoutControl), null, null);
		public static readonly DependencyProperty ShowPanelStoryboardProperty = StoryboardProperty.Register("ShowPanelStoryboard", typeof(CenterLayoutControl), null, null);
		public static readonly DependencyProperty HidePanelStoryboardProperty = StoryboardProperty.Register("HidePanelStoryboard", typeof(CenterLayoutControl), null, null);
		/// <summary>
		/// Read by GeneralPartPlacement when not maximized and panel content exists: at 1 the
		/// general part's left margin is colspan, at 0 it is -delta, and values in between blend
		/// the two linearly. The setter is internal.
		/// </summary>
		public static readonly DependencyProperty PanelExpandFactorProperty = DependencyProperty.Register("PanelExpandFactor", typeof(double), typeof(CenterLayoutControl), new PropertyMetadata(1.0, (d, e) => {
			((CenterLayoutControl)d).RaisePanelExpandFactorChanged(e);
		}));
		public static readonly DependencyProperty AdditionalContentExpandFactorProperty = DependencyProperty.Register("AdditionalContentExpandFactor", typeof(double), typeof(CenterLayoutControl), new PropertyMetadata(0.0, (d, e) => {
			((CenterLayoutControl)d).AdditionalContentExpandFactorChanged(e);
		}));
		public static readonly DependencyProperty MaximizedProperty = DependencyProperty.Register("Maximized", typeof(bool), typeof(CenterLayoutControl), new PropertyMetadata(false, (d, e) => {
			((CenterLayoutControl)d).RaiseMaximizedChanged(e);
		}));
		public static readonly DependencyProperty AdditionalContentIsShownProperty = DependencyProperty.Register("AdditionalContentIsShown", typeof(bool), typeof(CenterLayoutControl), new PropertyMetadata(false, (d, e) => {
			((CenterLayoutControl)d).RaiseAdditionalContentIsShownChanged(e);
		}));
		public static readonly DependencyProperty PanelIsShownProperty = DependencyProperty.Register("PanelIsShown", typeof(bool), typeof(CenterLayoutControl), new PropertyMetadata(true, (d, e) => {
			((CenterLayoutControl)d).RaisePanelIsShownChanged(e);
		}));
		/// <summary>
		/// Private and bound in the constructor rather than set directly. Its callback moves the
		/// size handler from the old panel content to the new one.
		/// </summary>
		static readonly DependencyProperty PanelContentProperty = DependencyProperty.Register("PanelContent", typeof(FrameworkElement), typeof(CenterLayoutControl), new PropertyMetadata(null, (d, e) => {
			((CenterLayoutControl)d).RaisePanelContentChanged(e);
		}));
		FrameworkElement mainPresenter;
		FrameworkElement mainContentBorder;
		FrameworkElement mainContentBackground;
		FrameworkElement panelHeader;
		FrameworkElement panel;
		FrameworkElement panelBorder;
		FrameworkElement panelContentContainer;
		FrameworkElement panelButtonPresenterContainer;
		FrameworkElement additionalContentLift;
		ContentPresenter additionalContentPresenter;
		FrameworkElement additionalContentLiftShaft;
		/// <summary>
		/// Panel and additional-area states saved when Maximized turns on and put back when it
		/// turns off.
		/// </summary>
		bool restoredPanelState;
		bool restoredAdditionalContentState;
		/// <summary>
		/// Host element from RootElementHelper whose height limits the additional area while
		/// maximized. When it is null, no container size handler is attached.
		/// </summary>
		object container;
		public CenterLayoutControl() {
			DefaultStyleKey = typeof(CenterLayoutControl);
			SizeChanged += OnSizeChanged;
			Binding binding = new Binding();
			binding.Source = this;
			// The path (0).(1) reads MainContent and then the DeattachablePanel attached to it, so
			// PanelContent follows both a new MainContent and a new attached value.
			binding.Path = new PropertyPath("(0).(1)", MainContentProperty, DeattachablePanelProperty);
			SetBinding(PanelContentProperty, binding);
			container = RootElementHelper.GetContainer<FrameworkElement>();
			if(container != null) {
				((FrameworkElement)container).SizeChanged += OnContainerSizeChanged;
			}
		}
		public FrameworkElement MainContent {
			get { return (FrameworkElement)GetValue(MainContentProperty); }
			set { SetValue(MainContentProperty, value); }
		}
		public object HeaderContent {
			get { return GetValue(HeaderContentProperty); }
			set { SetValue(HeaderContentProperty, value); }
		}
		public object BarContent {
			get { return GetValue(BarContentProperty); }
			set { SetValue(BarContentProperty, value); }
		}
		public object AdditionalContent {
			get { return GetValue(AdditionalContentProperty); }
			set { SetValue(AdditionalContentProperty, value); }
		}
		public object AdditionalContentButton {
			get { return GetValue(AdditionalContentButtonProperty); }
			set { SetValue(AdditionalContentButtonProperty, value); }
		}
		public object PanelButton {
			get { return GetValue(PanelButtonProperty); }
			set { SetValue(PanelButtonProperty, value); }
		}
		public object PanelHeaderContent {
			get { return GetValue(PanelHeaderContentProperty); }
			set { SetValue(PanelHeaderContentProperty, value); }
		}
		public Visibility PanelHeaderVisibility {
			get { return (Visibility)GetValue(PanelHeaderVisibilityProperty); }
			set { SetValue(PanelHeaderVisibilityProperty, value); }
		}
		public Storyboard ShowAdditionalContentStoryboard {
			get { return (Storyboard)GetValue(ShowAdditionalContentStoryboardProperty); }
			set { SetValue(ShowAdditionalContentStoryboardProperty, value); }
		}
		public Storyboard HideAdditionalContentStoryboard {
			get { return (Storyboard)GetValue(HideAdditionalContentStoryboardProperty); }
			set { SetValue(HideAdditionalContentStoryboardProperty, value); }
		}
		public Storyboard ShowPanelStoryboard {
			get { return (Storyboard)GetValue(ShowPanelStoryboardProperty); }
			set { SetValue(ShowPanelStoryboardProperty, value); }
		}
		public Storyboard HidePanelStoryboard {
			get { return (Storyboard)GetValue(HidePanelStoryboardProperty); }
			set { SetValue(HidePanelStoryboardProperty, value); }
		}
		public double PanelExpandFactor {
			get { return (double)GetValue(PanelExpandFactorProperty); }
			internal set { SetValue(PanelExpandFactorProperty, value); }
		}
		public double AdditionalContentExpandFactor {
			get { return (double)GetValue(AdditionalContentExpandFactorProperty); }
			internal set { SetValue(AdditionalContentExpandFactorProperty, value); }
		}
		public bool Maximized {
			get { return (bool)GetValue(MaximizedProperty); }
			set { SetValue(MaximizedProperty, value); }
		}
		public bool AdditionalContentIsShown {
			get { return (bool)GetValue(AdditionalContentIsShownProperty); }
			set { SetValue(AdditionalContentIsShownProperty, value); }
		}
		public bool PanelIsShown {
			get { return (bool)GetValue(PanelIsShownProperty); }
			set { SetValue(PanelIsShownProperty, value); }
		}
		FrameworkElement PanelContent {
			get { return (FrameworkElement)GetValue(PanelContentProperty); }
			set { SetValue(PanelContentProperty, value); }
		}
		void RaiseAdditionalContentIsShownChanged(DependencyPropertyChangedEventArgs e) {
			// Showing always starts from a lift height of 0. In the maximized layout, the lift and
			// scale are then recomputed against the container before the storyboard runs.
			if((bool)e.NewValue) {
				additionalContentLift.Height = 0;
				if(Maximized) UpdateAdditionalContentPosition();
			}
			// Stopping both storyboards keeps a running show from continuing under a hide, and the
			// reverse.
			ShowAdditionalContentStoryboard.Stop();
			HideAdditionalContentStoryboard.Stop();
			Storyboard storyboard = (bool)e.NewValue ? ShowAdditionalContentStoryboard : HideAdditionalContentStoryboard;
			Storyboard.SetTarget(storyboard, this);
			storyboard.Begin();
		}
		void RaisePanelIsShownChanged(DependencyPropertyChangedEventArgs e) {
			ShowPanelStoryboard.Stop();
			HidePanelStoryboard.Stop();
			Storyboard storyboard = (bool)e.NewValue ? ShowPanelStoryboard : HidePanelStoryboard;
			Storyboard.SetTarget(storyboard, this);
			storyboard.Begin();
		}
		void RaisePanelContentChanged(DependencyPropertyChangedEventArgs e) {
			FrameworkElement oldContentValue = (FrameworkElement)e.OldValue;
			FrameworkElement newContentValue = (FrameworkElement)e.NewValue;
			// Detaching from the old content stops an element that is no longer the panel from
			// driving this control's layout.
			if(oldContentValue != null) oldContentValue.SizeChanged -= OnPanelContentSizeChanged;
			if(newContentValue != null) newContentValue.SizeChanged += OnPanelContentSizeChanged;
			UpdatePanelBindings();
			GeneralPartPlacement();
		}
		void RaisePanelHeaderVisibilityChanged(DependencyPropertyChangedEventArgs e) {
			if(panelBorder != null)
				panelBorder.MaxHeight = Double.PositiveInfinity;
		}
		/// <summary>
		/// Nothing is subscribed when MainContent becomes null.
		/// </summary>
		void RaiseMainContentChanged(DependencyPropertyChangedEventArgs e) {
			if(e.NewValue != null) {
				MainContent.Loaded += OnMainContentLoaded;
			}
		}
		/// <summary>
		/// Only the maximized layout with the additional area open depends on the container's
		/// height.
		/// </summary>
		void OnContainerSizeChanged(object sender, EventArgs e) {
			if(AdditionalContentIsShown && Maximized)
				UpdateAdditionalContentPosition();
		}
		void OnMainContentLoaded(object sender, RoutedEventArgs e) {
			// Unsubscribing first makes the handler run once for each MainContent assignment.
			MainContent.Loaded -= OnMainContentLoaded;
			GeneralPartPlacement();
		}
		void RaisePanelExpandFactorChanged(DependencyPropertyChangedEventArgs e) {
		}
		void AdditionalContentExpandFactorChanged(DependencyPropertyChangedEventArgs e) {
		}
		void RaiseMaximizedChanged(DependencyPropertyChangedEventArgs e) {
			// Resets the lift and unpins the panel border height before the states change.
			bool maximized = (bool)e.NewValue;
			additionalContentLift.Height = 0.0;
			panelBorder.MaxHeight = Double.PositiveInfinity;
			if(maximized) {
				// Maximized already holds the new value here. Setting AdditionalContentIsShown
				// therefore runs its hide storyboard, and a restored true value shows the area
				// without the container-based positioning.
				restoredPanelState = PanelIsShown;
				PanelIsShown = true;
				restoredAdditionalContentState = AdditionalContentIsShown;
				AdditionalContentIsShown = false;
			} else {
				PanelIsShown = restoredPanelState;
				AdditionalContentIsShown = restoredAdditionalContentState;
			}
			// Switches the template to its Maximized or Restored visual state without transitions.
			VisualStateManager.GoToState(this, maximized ? "Maximized" : "Restored", false);
		}
		/// <summary>
		/// Lifts the additional area so it fits the container. For example, with a shaft 800 high,
		/// a bottom margin of 20 and a usable container height of 600, the lift becomes 780 - 600 =
		/// 180; content 900 high then gets ScaleY = 600 / 900 ≈ 0.67.
		/// </summary>
		void UpdateAdditionalContentPosition() {
			double containerHeight = ((FrameworkElement)container).ActualHeight - RootElementHelper.WindowHeightAdjustment;
			double liftShaftHeight = additionalContentLiftShaft.ActualHeight - additionalContentPresenter.Margin.Bottom;
			double additionalContentHeight = ((FrameworkElement)additionalContentPresenter.Content).ActualHeight;
			// Clamps the usable height to the presenter's MinHeight less its bottom margin, so the
			// lift and the scale never aim at a smaller area than that.
			if(containerHeight < additionalContentPresenter.MinHeight - additionalContentPresenter.Margin.Bottom)
				containerHeight = additionalContentPresenter.MinHeight - additionalContentPresenter.Margin.Bottom;
			additionalContentLift.Height = liftShaftHeight > containerHeight ? liftShaftHeight - containerHeight : 0;
			// Content that already fits keeps whatever ScaleY the presenter had. RenderTransform
			// must be a ScaleTransform, or the cast throws.
			if(additionalContentHeight > containerHeight) {
				((ScaleTransform)additionalContentPresenter.RenderTransform).ScaleY = containerHeight / additionalContentHeight;
			}
		}
		/// <summary>
		/// Unpins the panel border height so it can follow the control's new size;
		/// OnPanelBorderSizeChanged then pins it again.
		/// </summary>
		void OnSizeChanged(object sender, SizeChangedEventArgs e) {
			panelBorder.MaxHeight = Double.PositiveInfinity;
		}
		/// <summary>
		/// Pins MaxHeight to the measured height, gives the panel content the same height, and then
		/// places the general part again.
		/// </summary>
		void OnPanelBorderSizeChanged(object sender, SizeChangedEventArgs e) {
			double height = panelBorder.ActualHeight;
			panelBorder.MaxHeight = height;
			if(PanelContent != null) PanelContent.Height = height;
			GeneralPartPlacement();
		}
		void OnPanelContentSizeChanged(object sender, SizeChangedEventArgs e) {
			// The border and its container take the panel content's width, and the content takes
			// the border's height. Its top margin equals the header height unless the header is
			// collapsed, which keeps the content below the header.
			panelBorder.Width = panelContentContainer.Width = PanelContent.ActualWidth;
			PanelContent.Height = panelBorder.ActualHeight;
			PanelContent.Margin = new Thickness(PanelContent.Margin.Left, panelHeader.Visibility == Visibility.Collapsed ? 0 : panelHeader.ActualHeight, PanelContent.Margin.Right, PanelContent.Margin.Bottom);
			GeneralPartPlacement();
		}
		void OnMainContentBorderSizeChanged(object sender, SizeChangedEventArgs e) {
			GeneralPartPlacement();
		}
		/// <summary>
		/// Computes the general part's left margin. Example: MainContentBorder margins of left 10
		/// and right 4 give colspan 6, and a 200-wide panel content with zero adjustment gives
		/// delta 206. When not maximized, factor 1 yields 6, factor 0 yields -206, and factor 0.5
		/// yields -103 + 3 = -100. When maximized, the margin is 0 with panel content and -6
		/// without.
		/// </summary>
		void GeneralPartPlacement() {
			if(MainContent != null) {
				FrameworkElement generalPart = GetGeneralPart(MainContent);
				if(generalPart != null) {
					double colspan = mainContentBorder.Margin.Left - mainContentBorder.Margin.Right;
					// The panel-width term counts only when both the panel content and this
					// control are in the visual tree; otherwise delta is just the negated
					// adjustment.
					double delta = (PanelContent != null && PanelContent.IsInVisualTree() && IsInVisualTree() ? PanelContent.ActualWidth + colspan : 0) - LinkedDefinition.GetAdjustment(mainPresenter);
					if(Maximized) {
						generalPart.Margin = PanelContent == null ? new Thickness(-colspan, 0, 0, 0) : new Thickness(0);
					} else {
						generalPart.Margin = PanelContent == null ? new Thickness(-(delta + colspan), 0, 0, 0) : new Thickness(-(1 - PanelExpandFactor) * delta + PanelExpandFactor * colspan, 0, 0, 0);
					}
				}
			}
		}
		void UpdatePanelBindings() {
			// Called both on template application and on panel content changes, so whichever
			// happens last sets the bindings. The panel content then follows the template panel's
			// opacity, hit testing and visibility.
			if(PanelContent == null || panel == null) return;
			PanelContent.SetBinding(OpacityProperty, new Binding("Opacity") { Source = panel });
			PanelContent.SetBinding(IsHitTestVisibleProperty, new Binding("IsHitTestVisible") { Source = panel });
			PanelContent.SetBinding(VisibilityProperty, new Binding("Visibility") { Source = panel });
		}
		/// <summary>
		/// A missing part comes back as null. However, MainContentBackground, PanelBorder and
		/// AdditionalContentClosingCatcher are used right here, so the template must contain them.
		/// </summary>
		protected override void OnApplyTemplateOverride() {
			base.OnApplyTemplateOverride();
			mainPresenter = (FrameworkElement)GetTemplateChild("MainPresenter");
			panelHeader = (FrameworkElement)GetTemplateChild("PanelContentDecor");
			mainContentBorder = (FrameworkElement)GetTemplateChild("MainContentBorder");
			mainContentBackground = (FrameworkElement)GetTemplateChild("MainContentBackground");
			panelButtonPresenterContainer = (FrameworkElement)GetTemplateChild("PanelButtonPresenterContainer");
			panel = (FrameworkElement)GetTemplateChild("Panel");
			panelBorder = (FrameworkElement)GetTemplateChild("PanelBorder");
			panelContentContainer = (FrameworkElement)GetTemplateChild("PanelContentContainer");
			UpdatePanelBindings();
			mainContentBackground.SizeChanged += OnMainContentBorderSizeChanged;
			panelBorder.SizeChanged += OnPanelBorderSizeChanged;
			FrameworkElement additionalContentClosingCatcher = (FrameworkElement)GetTemplateChild("AdditionalContentClosingCatcher");
			// A left click on the catcher closes the additional area.
			additionalContentClosingCatcher.MouseLeftButtonDown += (s, e) => {
				AdditionalContentIsShown = false;
			};
			additionalContentPresenter = (ContentPresenter)GetTemplateChild("AdditionalPresenter");
			additionalContentLift = (FrameworkElement)GetTemplateChild("AdditionalContentLift");
			additionalContentLiftShaft = (FrameworkElement)GetTemplateChild("AdditionalContentLiftShaft");
		}
	}
}
