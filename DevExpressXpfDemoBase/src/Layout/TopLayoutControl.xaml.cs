/*
 * Templated header control that exposes images, captions and link strings for the home, platform,
 * product and demo levels as dependency properties for its template to bind. When the template is
 * applied, it looks up four grids and four borders by name. Once all four grids exist, any grid
 * size change calls UpdateHeader, which sets each visible border's width from a running sum of
 * grid widths. Because the widths only add up, each later border is at least as wide as the one
 * before it.
 */
using System.Windows;
using System.Windows.Controls;
using DevExpress.Xpf.DemoBase.Helpers;
using System.Windows.Media;
namespace DevExpress.Xpf.DemoBase.Layout {
	public class TopLayoutControl : UniversalControl {
		#region DependencyProperties
		public static readonly DependencyProperty OnlyRightPartProperty;
        public static readonly DependencyProperty BackgroundContentProperty;
		public static readonly DependencyProperty RightPartContentProperty;
		public static readonly DependencyProperty PlatformImageProperty;
		public static readonly DependencyProperty ProductImageProperty;
		public static readonly DependencyProperty DemoImageProperty;
		public static readonly DependencyProperty PlatformTextProperty;
		public static readonly DependencyProperty ProductTextProperty;
		public static readonly DependencyProperty DemoTextProperty;
        public static readonly DependencyProperty HomeUriStringProperty;
        public static readonly DependencyProperty PlatformUriStringProperty;
        public static readonly DependencyProperty ProductUriStringProperty;
		/// <summary>
		/// Registers every property with TopLayoutControl as owner; the metadata defaults are what
		/// the template sees until a value is set.
		/// </summary>
		static TopLayoutControl() {
			// OnlyRightPart starts as true, unlike the other properties, whose defaults are null
			// or an empty string.
			OnlyRightPartProperty = DependencyProperty.Register("OnlyRightPart", typeof(bool), typeof(TopLayoutControl), new PropertyMetadata(true));
			BackgroundContentProperty = DependencyProperty.Register("BackgroundContent", typeof(object), typeof(TopLayoutControl), new PropertyMetadata(null));
			RightPartContentProperty = DependencyProperty.Register("RightPartContent", typeof(object), typeof(TopLayoutControl), new PropertyMetadata(null));
			PlatformImageProperty = DependencyProperty.Register("PlatformImage", typeof(ImageSource), typeof(TopLayoutControl), new PropertyMetadata(null));
			ProductImageProperty = DependencyProperty.Register("ProductImage", typeof(ImageSource), typeof(TopLayoutControl), new PropertyMetadata(null));
			DemoImageProperty = DependencyProperty.Register("DemoImage", typeof(ImageSource), typeof(TopLayoutControl), new PropertyMetadata(null));

			// The three captions default to an empty string rather than null, so the template
			// receives a string even before they are assigned; the URI strings below default to
			// null.
			PlatformTextProperty = DependencyProperty.Register("PlatformText", typeof(string), typeof(TopLayoutControl), new PropertyMetadata(string.Empty));
			ProductTextProperty = DependencyProperty.Register("ProductText", typeof(string), typeof(TopLayoutControl), new PropertyMetadata(string.Empty));
			DemoTextProperty = DependencyProperty.Register("DemoText", typeof(string), typeof(TopLayoutControl), new PropertyMetadata(string.Empty));

            HomeUriStringProperty = DependencyProperty.Register("HomeUriString", typeof(string), typeof(TopLayoutControl), new PropertyMetadata(null));
            PlatformUriStringProperty = DependencyProperty.Register("PlatformUriString", typeof(string), typeof(TopLayoutControl), new PropertyMetadata(null));
            ProductUriStringProperty = DependencyProperty.Register("ProductUriString", typeof(string), typeof(TopLayoutControl), new PropertyMetadata(null));

		}

		public TopLayoutControl() {
			// Points the style lookup at this type so the control picks up the default style keyed
			// by TopLayoutControl.
			DefaultStyleKey = typeof(TopLayoutControl);
		}
		#endregion

		#region Properties
		public bool OnlyRightPart {
			get { return (bool)this.GetValue(OnlyRightPartProperty); }
			set { this.SetValue(OnlyRightPartProperty, value); }
		}

		public object BackgroundContent {
			get { return this.GetValue(BackgroundContentProperty); }
			set { this.SetValue(BackgroundContentProperty, value); }
		}
		public object RightPartContent {
			get { return this.GetValue(RightPartContentProperty); }
			set { this.SetValue(RightPartContentProperty, value); }
		}

		public ImageSource PlatformImage {
			get { return (ImageSource)this.GetValue(PlatformImageProperty); }
			set { this.SetValue(PlatformImageProperty, value); }
		}
		public ImageSource ProductImage {
			get { return (ImageSource)this.GetValue(ProductImageProperty); }
			set { this.SetValue(ProductImageProperty, value); }
		}
		public ImageSource DemoImage {
			get { return (ImageSource)this.GetValue(DemoImageProperty); }
			set { this.SetValue(DemoImageProperty, value); }
		}
		public string PlatformText {
			get { return (string)this.GetValue(PlatformTextProperty); }
			set { this.SetValue(PlatformTextProperty, value); }
		}
		public string ProductText {
			get { return (string)this.GetValue(ProductTextProperty); }
			set { this.SetValue(ProductTextProperty, value); }
		}
		public string DemoText {
			get { return (string)this.GetValue(DemoTextProperty); }
			set { this.SetValue(DemoTextProperty, value); }
		}
        public string HomeUriString {
            get { return (string)this.GetValue(HomeUriStringProperty); }
            set { this.SetValue(HomeUriStringProperty, value); }
        }
        public string PlatformUriString {
            get { return (string)this.GetValue(PlatformUriStringProperty); }
            set { this.SetValue(PlatformUriStringProperty, value); }
        }
        public string ProductUriString {
            get { return (string)this.GetValue(ProductUriStringProperty); }
            set { this.SetValue(ProductUriStringProperty, value); }
        }
		/// <summary>
		/// Template parts set in OnApplyTemplateOverride; they stay null until a template supplying
		/// them has been applied.
		/// </summary>
		Grid homeGrid;
		Grid platformGrid;
		Grid productGrid;
		Grid demoGrid;

		Border homeBorder;
		Border platformBorder;
		Border productBorder;
		Border demoBorder;
		/// <summary>
		/// Shared handler for all four grids, so a size change in any one of them recomputes every
		/// border width.
		/// </summary>
		private void OnGridSizeChanged(object sender, SizeChangedEventArgs e) {
			UpdateHeader();
		}
		/// <summary>
		/// Reads the current ActualWidth of the four grids and writes only to borders that are
		/// Visible; hidden or collapsed borders keep their last width. Example: grid widths home
		/// 100, platform 80, product 120, demo 60 give platform border 180, product border
		/// 100+80+120+3 = 303 and demo border 100+80+120+60+6 = 366.
		/// </summary>
		private void UpdateHeader() {
			double homeGridWidth = homeGrid.ActualWidth;
			double platformGridWidth = platformGrid.ActualWidth;
			double productGridWidth = productGrid.ActualWidth;
			double demoGridWidth = demoGrid.ActualWidth;

			if (platformBorder.Visibility == Visibility.Visible)
				platformBorder.Width = homeGridWidth + platformGridWidth;
			if(productBorder.Visibility == Visibility.Visible)
				productBorder.Width = homeGridWidth + platformGridWidth + productGridWidth + 3;
			if(demoBorder.Visibility == Visibility.Visible)
				demoBorder.Width = homeGridWidth + platformGridWidth + productGridWidth + demoGridWidth + 6;
		}
		/// <summary>
		/// Looks up the named parts after the base template handling; GetTemplateChild yields null
		/// when a name is absent, and each cast throws if a part exists with another type.
		/// </summary>
		protected override void OnApplyTemplateOverride() {
			base.OnApplyTemplateOverride();
			homeGrid = (Grid)GetTemplateChild("HomeGrid");
			platformGrid = (Grid)GetTemplateChild("PlatformGrid");
			productGrid = (Grid)GetTemplateChild("ProductGrid");
			demoGrid = (Grid)GetTemplateChild("DemoGrid");
			homeBorder = (Border)GetTemplateChild("HomeBorder");
			platformBorder = (Border)GetTemplateChild("PlatformBorder");
			productBorder = (Border)GetTemplateChild("ProductBorder");
			demoBorder = (Border)GetTemplateChild("DemoBorder");
			// Size handlers are attached only when all four grids were found, so with any grid
			// missing UpdateHeader is never triggered and the borders keep their template widths.
			if(platformGrid != null && productGrid != null && demoGrid != null && homeGrid != null) {
				homeGrid.SizeChanged += new SizeChangedEventHandler(OnGridSizeChanged);
				platformGrid.SizeChanged += new SizeChangedEventHandler(OnGridSizeChanged);
				productGrid.SizeChanged += new SizeChangedEventHandler(OnGridSizeChanged);
				demoGrid.SizeChanged += new SizeChangedEventHandler(OnGridSizeChanged);
			}
		}
		#endregion
	}
}
