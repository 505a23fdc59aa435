/*
 * Holds the live state of the demo on screen: its module element, description, index, view mode,
 * flow direction and popup flags, all stored as dependency properties.
 * DemoBasePartDependencyObject gives each instance a parts container at construction, and
 * DemoValuableInfoBase reaches the shared static demo info through it. Change callbacks registered
 * in the static constructor forward property changes to Raise methods, which update derived state
 * and fire the matching events. Subclasses implement LoadDemo and CanLeave, and report results
 * through RaiseDemoLoaded and RaiseDemoUnloaded.
 */
namespace DevExpress.Xpf.DemoBase.DemoBase {
	using System;
	using System.Windows;

	/// <summary>
	/// Base for objects that need their parts container from the moment they are constructed.
	/// </summary>
	public abstract class DemoBasePartDependencyObject : DependencyObject {
		public static readonly DependencyProperty PartsProperty;
		static DemoBasePartDependencyObject() {
			PartsProperty = DependencyProperty.Register("Parts", typeof(DemoBasePartsContainer), typeof(DemoBasePartDependencyObject), new PropertyMetadata(null));
		}
		public DemoBasePartsContainer Parts {
			get { return (DemoBasePartsContainer)GetValue(PartsProperty); }
			private set { SetValue(PartsProperty, value); }
		}
		/// <summary>
		/// Parts is assigned here, before any derived constructor body runs, so derived
		/// constructors and later change callbacks already find it set. Because the wrapper's
		/// setter is private, no code outside this class can reassign it through the property.
		/// </summary>
		public DemoBasePartDependencyObject() {
			Parts = DemoBasePartsContainer.Create();
		}
	}
	public abstract class DemoValuableInfoBase : DemoBasePartDependencyObject {
		public static readonly DependencyProperty DemoModuleProperty;
		public static readonly DependencyProperty DemoDescriptionProperty;
		public static readonly DependencyProperty PanelTopTextProperty;
		public static readonly DependencyProperty DemoIndexProperty;
		public static readonly DependencyProperty IsAboutShownProperty;
		public static readonly DependencyProperty DemoModuleViewProperty;
		public static readonly DependencyProperty DemoFlowDirectionProperty;
		public static readonly DependencyProperty DemoDescriptionRowsCountProperty;
		public static readonly DependencyProperty IsRTLSupportedProperty;
		public static readonly DependencyProperty IsPopupContentInvisibleProperty;
		/// <summary>
		/// WPF invokes a change callback only when the effective value actually changes, so setting
		/// a property to its current value raises no event.
		/// </summary>
		static DemoValuableInfoBase() {
			Type ownerType = typeof(DemoValuableInfoBase);
			DemoModuleProperty = DependencyProperty.Register("DemoModule", typeof(FrameworkElement), ownerType, new PropertyMetadata(null));
			DemoDescriptionProperty = DependencyProperty.Register("DemoDescription", typeof(DemoDescription), ownerType,
				new PropertyMetadata(null, (d, e) => ((DemoValuableInfoBase)d).RaiseDemoDescriptionChanged(e)));
			PanelTopTextProperty = DependencyProperty.Register("PanelTopText", typeof(string), ownerType, new PropertyMetadata(string.Empty));
			// DemoIndex is -1 until a description has been set. After that it holds whatever
			// GetDemoDescriptionIndex returns.
			DemoIndexProperty = DependencyProperty.Register("DemoIndex", typeof(int), ownerType, new PropertyMetadata(-1));
			IsAboutShownProperty = DependencyProperty.Register("IsAboutShown", typeof(bool), ownerType,
				new PropertyMetadata(false, (d, e) => ((DemoValuableInfoBase)d).RaiseIsAboutShownChanged(e)));
			DemoModuleViewProperty = DependencyProperty.Register("DemoModuleView", typeof(DemoModuleView), ownerType,
				new PropertyMetadata(DemoModuleView.Demo, (d, e) => ((DemoValuableInfoBase)d).RaiseDemoModuleViewChanged(e)));
			DemoFlowDirectionProperty = DependencyProperty.Register("DemoFlowDirection", typeof(FlowDirection), ownerType,
				new PropertyMetadata(FlowDirection.LeftToRight, (d, e) => ((DemoValuableInfoBase)d).RaiseDemoFlowDirectionChanged(e)));
			// The property is typed as double, so the default must be the double literal 1D. An
			// int literal here would fail the default-value type check during registration.
			DemoDescriptionRowsCountProperty = DependencyProperty.Register("DemoDescriptionRowsCount", typeof(double), ownerType, new PropertyMetadata(1D));
			IsRTLSupportedProperty = DependencyProperty.Register("IsRTLSupported", typeof(bool), ownerType,
				new PropertyMetadata(true, (d, e) => ((DemoValuableInfoBase)d).RaiseIsRTLSupportedChanged(e)));
			IsPopupContentInvisibleProperty = DependencyProperty.Register("IsPopupContentInvisibleProperty", typeof(bool), ownerType,
				new PropertyMetadata(false, (d, e) => ((DemoValuableInfoBase)d).RaiseIsPopupContentInvisibleChanged(e)));
		}
		public DemoValuableInfoBase() {
			FirstModuleAppear = false;
		}

		public FrameworkElement DemoModule {
			get { return (FrameworkElement)GetValue(DemoModuleProperty); }
			set { SetValue(DemoModuleProperty, value); }
		}
		public DemoDescription DemoDescription {
			get { return (DemoDescription)GetValue(DemoDescriptionProperty); }
			protected set { SetValue(DemoDescriptionProperty, value); }
		}
		public string PanelTopText {
			get { return (string)GetValue(PanelTopTextProperty); }
			protected set { SetValue(PanelTopTextProperty, value); }
		}
		public int DemoIndex {
			get { return (int)GetValue(DemoIndexProperty); } 
			private set { SetValue(DemoIndexProperty, value); }
		}
		public bool IsAboutShown {
			get { return (bool)GetValue(IsAboutShownProperty); }
			set { SetValue(IsAboutShownProperty, value); }
		}
		public DemoModuleView DemoModuleView {
			get { return (DemoModuleView)GetValue(DemoModuleViewProperty); }
			set { SetValue(DemoModuleViewProperty, value); }
		}
		public FlowDirection DemoFlowDirection {
			get { return (FlowDirection)GetValue(DemoFlowDirectionProperty); }
			set { SetValue(DemoFlowDirectionProperty, value); }
		}
		public double DemoDescriptionRowsCount {
			get { return (double)GetValue(DemoDescriptionRowsCountProperty); }
			set { SetValue(DemoDescriptionRowsCountProperty, value); }
		}
		public bool IsRTLSupported {
			get { return (bool)GetValue(IsRTLSupportedProperty); }
			set { SetValue(IsRTLSupportedProperty, value); }
		}
		public bool IsPopupContentInvisible {
			get { return (bool)GetValue(IsPopupContentInvisibleProperty); }
			set { SetValue(IsPopupContentInvisibleProperty, value); }
		}
		/// <summary>
		/// The constructor sets this to false, and only RaiseDemoAppear turns it true. Nothing
		/// after construction resets it, so it stays true across later demo loads.
		/// </summary>
		public bool FirstModuleAppear {
			get;
			private set;
		}
		/// <summary>
		/// Holds the exception last passed to RaiseDemoLoaded. Each reported load replaces the
		/// earlier value.
		/// </summary>
		public Exception DemoModuleException {
			get;
			private set;
		}
		public abstract void LoadDemo(DemoDescription demoDescription);
		public abstract bool CanLeave();
		
		public event EventHandler DemoDescriptionChanged;
		public event LoadEventHandler DemoLoaded;
		public event UnloadEventHandler DemoUnloaded;
		public event EventHandler DemoAppear;
		public event EventHandler DemoModuleViewChanged;
		public event EventHandler IsAboutShownChanged;
		public event EventHandler IsRTLSupportedChanged;
		public event DependencyPropertyChangedEventHandler IsPopupContentInvisibleChanged;

		public virtual void RaiseDemoAppear() {
			// This is set before the event fires, so handlers already see FirstModuleAppear as
			// true.
			FirstModuleAppear = true;
			if(DemoAppear != null)
				DemoAppear(this, EventArgs.Empty);
		}
		protected virtual void RaiseIsAboutShownChanged(DependencyPropertyChangedEventArgs e) {
			if(IsAboutShownChanged != null)
				IsAboutShownChanged(this, EventArgs.Empty);
		}
		/// <summary>
		/// An empty hook: flow-direction changes fire no event in this class, and only overrides
		/// react to them.
		/// </summary>
		protected virtual void RaiseDemoFlowDirectionChanged(DependencyPropertyChangedEventArgs e) {
		}
		protected virtual void RaiseDemoLoaded(Exception e) {
			// The exception is stored before DemoLoaded fires, so handlers that read
			// DemoModuleException see this load's outcome.
			DemoModuleException = e;
			if(DemoLoaded != null)
				DemoLoaded(this, new LoadEventArgs(e));
		}
		protected virtual void RaiseDemoUnloaded(object demo) {
			if(DemoUnloaded != null)
				DemoUnloaded(this, new UnloadEventArgs(demo));
		}
		protected virtual void RaiseDemoModuleViewChanged(DependencyPropertyChangedEventArgs e) {
			if(DemoModuleViewChanged != null)
				DemoModuleViewChanged(this, EventArgs.Empty);
		}
		protected virtual void RaiseIsPopupContentInvisibleChanged(DependencyPropertyChangedEventArgs e) {
			// Unlike the other change events, this one forwards the original
			// DependencyPropertyChangedEventArgs, so handlers receive OldValue and NewValue.
			if(IsPopupContentInvisibleChanged != null)
				IsPopupContentInvisibleChanged(this, e);
		}
		/// <summary>
		/// Private and non-virtual, like RaiseDemoDescriptionChanged, so subclasses cannot override
		/// these notifications and can only subscribe to the events.
		/// </summary>
		void RaiseIsRTLSupportedChanged(DependencyPropertyChangedEventArgs e) {
			if(IsRTLSupportedChanged != null)
				IsRTLSupportedChanged(this, EventArgs.Empty);
		}
		void RaiseDemoDescriptionChanged(DependencyPropertyChangedEventArgs e) {
			// The index is recomputed before DemoDescriptionChanged fires, so handlers see a
			// matching DemoIndex. This requires Parts.DemoStaticInfo to be available whenever
			// DemoDescription is set.
			DemoIndex = this.Parts.DemoStaticInfo.GetDemoDescriptionIndex(this.DemoDescription);
			if(DemoDescriptionChanged != null)
				DemoDescriptionChanged(this, EventArgs.Empty);
		}
	}
}
