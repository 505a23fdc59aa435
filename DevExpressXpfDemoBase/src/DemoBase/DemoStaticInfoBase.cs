/*
 * Holds a demo product's fixed metadata (logos, titles, documentation, video and Demo Center
 * links, code language and the demo lists) as WPF dependency properties that XAML can bind to. The
 * static constructor registers each property once for the type, and the wrapper properties read
 * and write through GetValue and SetValue. Subclasses fill in the values and implement the
 * abstract lookup and navigation members. The two fallback lookups are built on top of those
 * members.
 */
namespace DevExpress.Xpf.DemoBase.DemoBase {
	using DevExpress.Xpf.DemoBase.Helpers;
	using System;
	using System.Collections;
	using System.Collections.Generic;
	using System.Windows;
	using System.Windows.Media;
	using System.Reflection;

	/// <summary>
	/// Deriving from DependencyObject is what lets the values below take part in WPF binding and
	/// change notification; subclasses supply the demo list and the module factory.
	/// </summary>
	public abstract class DemoStaticInfoBase : DependencyObject {
		public static readonly DependencyProperty ProductLogoProperty;
		public static readonly DependencyProperty ProductDocumentationLinkProperty;
		public static readonly DependencyProperty ProductVideoLinkProperty;
		public static readonly DependencyProperty CodeLanguageProperty;
		public static readonly DependencyProperty ProductSimpleLogoProperty;
		public static readonly DependencyProperty PlatformLogoProperty;
		public static readonly DependencyProperty PlatformTitleProperty;
		public static readonly DependencyProperty ProductTitleProperty;
		public static readonly DependencyProperty DemoCenterHomeLinkProperty;
		public static readonly DependencyProperty DemoCenterPlatformLinkProperty;
		public static readonly DependencyProperty DemoCenterProductLinkProperty;
		public static readonly DependencyProperty DemoDescriptionsProperty;
		public static readonly DependencyProperty GroupsAndDemosProperty;

		/// <summary>
		/// Runs once, before the type is first used. Each registration name matches its CLR
		/// wrapper, which WPF binding and XAML use to resolve the property. Registering the same
		/// name twice for this owner would throw.
		/// </summary>
		static DemoStaticInfoBase() {
			Type ownerType = typeof(DemoStaticInfoBase);
			ProductLogoProperty = DependencyProperty.Register("ProductLogo", typeof(ImageSource), ownerType, new PropertyMetadata(null));
			ProductSimpleLogoProperty = DependencyProperty.Register("ProductSimpleLogo", typeof(ImageSource), ownerType, new PropertyMetadata(null));
			PlatformLogoProperty = DependencyProperty.Register("PlatformLogo", typeof(ImageSource), ownerType, new PropertyMetadata(null));
			PlatformTitleProperty = DependencyProperty.Register("PlatformTitle", typeof(string), ownerType, new PropertyMetadata(null));
			ProductTitleProperty = DependencyProperty.Register("ProductTitle", typeof(string), ownerType, new PropertyMetadata(null));
			ProductDocumentationLinkProperty = DependencyProperty.Register("ProductDocumentationLink", typeof(string), ownerType, new PropertyMetadata(null));
			ProductVideoLinkProperty = DependencyProperty.Register("ProductVideoLink", typeof(string), ownerType, new PropertyMetadata(null));
			// This is the only default that is not null: the code language reads as
			// CodeLanguage.Plain until a subclass sets it.
			CodeLanguageProperty = DependencyProperty.Register("CodeLanguage", typeof(CodeLanguage), ownerType, new PropertyMetadata(CodeLanguage.Plain));
			DemoCenterHomeLinkProperty = DependencyProperty.Register("DemoCenterHomeLink", typeof(string), ownerType, new PropertyMetadata(null));
			DemoCenterPlatformLinkProperty = DependencyProperty.Register("DemoCenterPlatformLink", typeof(string), ownerType, new PropertyMetadata(null));
			DemoCenterProductLinkProperty = DependencyProperty.Register("DemoCenterProductLink", typeof(string), ownerType, new PropertyMetadata(null));
			// The fallback lookups below index this list directly. GroupsAndDemos, by contrast, is
			// a non-generic IList and accepts any item type.
			DemoDescriptionsProperty = DependencyProperty.Register("DemoDescriptions", typeof(List<DemoDescription>), ownerType, new PropertyMetadata(null));
			GroupsAndDemosProperty = DependencyProperty.Register("GroupsAndDemos", typeof(IList), ownerType, new PropertyMetadata(null));
		}
		/// <summary>
		/// The image, list and code-language properties have protected setters, so only subclasses
		/// assign them. The title and link properties have public setters and can also be set from
		/// outside.
		/// </summary>
		public ImageSource ProductLogo {
			get { return (ImageSource)GetValue(ProductLogoProperty); }
			protected set { SetValue(ProductLogoProperty, value); }
		}
		public ImageSource ProductSimpleLogo {
			get { return (ImageSource)GetValue(ProductSimpleLogoProperty); }
			protected set { SetValue(ProductSimpleLogoProperty, value); }
		}
		public ImageSource PlatformLogo {
			get { return (ImageSource)GetValue(PlatformLogoProperty); }
			protected set { SetValue(PlatformLogoProperty, value); }
		}
		public string PlatformTitle {
			get { return (string)GetValue(PlatformTitleProperty); }
			set { SetValue(PlatformTitleProperty, value); }
		}
		public string ProductTitle {
			get { return (string)GetValue(ProductTitleProperty); }
			set { SetValue(ProductTitleProperty, value); }
		}
		public string ProductDocumentationLink {
			get { return (string)GetValue(ProductDocumentationLinkProperty); }
			set { SetValue(ProductDocumentationLinkProperty, value); }
		}
		public string ProductVideoLink {
			get { return (string)GetValue(ProductVideoLinkProperty); }
			set { SetValue(ProductVideoLinkProperty, value); }
		}
		public string DemoCenterHomeLink {
			get { return (string)GetValue(DemoCenterHomeLinkProperty); }
			set { SetValue(DemoCenterHomeLinkProperty, value); }
		}
		public string DemoCenterPlatformLink {
			get { return (string)GetValue(DemoCenterPlatformLinkProperty); }
			set { SetValue(DemoCenterPlatformLinkProperty, value); }
		}
		public string DemoCenterProductLink {
			get { return (string)GetValue(DemoCenterProductLinkProperty); }
			set { SetValue(DemoCenterProductLinkProperty, value); }
		}
		public CodeLanguage CodeLanguage {
			get { return (CodeLanguage)GetValue(CodeLanguageProperty); }
			protected set { SetValue(CodeLanguageProperty, value); }
		}
		public List<DemoDescription> DemoDescriptions {
			get { return (List<DemoDescription>)GetValue(DemoDescriptionsProperty); }
			protected set { SetValue(DemoDescriptionsProperty, value); }
		}
		public IList GroupsAndDemos {
			get { return (IList)GetValue(GroupsAndDemosProperty); }
			protected set { SetValue(GroupsAndDemosProperty, value); }
		}
		/// <summary>
		/// Falls back in order: the abstract title lookup, then defaultDemo, then the first entry
		/// of DemoDescriptions. For example, an unknown title with a null defaultDemo returns
		/// DemoDescriptions[0]. If that list is null or empty at that point, the indexing throws,
		/// so at least one description must be loaded.
		/// </summary>
		public DemoDescription GetDemoDescriptionByTitle(string title, DemoDescription defaultDemo) {
			DemoDescription result = GetDemoDescriptionByTitle(title);
			return result == null ? defaultDemo ?? DemoDescriptions[0] : result;
		}
		/// <summary>
		/// Follows the same fallback chain as the title overload, but looks the description up by
		/// the module's Type.
		/// </summary>
		public DemoDescription GetDemoDescriptionByType(Type demoModuleType, DemoDescription defaultDemo) {
			DemoDescription result = GetDemoDescriptionByType(demoModuleType);
			return result == null ? defaultDemo ?? DemoDescriptions[0] : result;
		}
		public abstract Assembly DemoAssembly {
			get;
		}
		/// <summary>
		/// Subclasses implement these over their own demo list. DemoValuableInfoBase calls
		/// GetDemoDescriptionIndex each time its current DemoDescription changes, which keeps its
		/// DemoIndex in step.
		/// </summary>
		public abstract object CreateDemoModule(DemoDescription demoDescription);
		public abstract DemoDescription GetNextDemoDescription(DemoDescription demo);
		public abstract DemoDescription GetPrevDemoDescription(DemoDescription demo);
		public abstract DemoDescription GetDemoDescriptionByTitle(string title);
		public abstract DemoDescription GetDemoDescriptionByType(Type demoModuleType);
		public abstract int GetDemoDescriptionIndex(DemoDescription demo);
	}
}
