// Stand-in for DevExpress namespaces that DemoBase's files import but take no member from
// (DevExpress.Xpf.Core.WPFCompatibility, .Shortcuts, .Serialization, DevExpress.Utils.Helpers,
// DevExpress.Data.Helpers, DevExpress.DemoData.Services, .Helpers.Localization,
// .CodedUISupport.TestClassGenerators). A C# namespace exists only through a type, so each
// holds one internal marker.
namespace DevExpress.Xpf.Core.WPFCompatibility { static class NamespaceMarker { } }
namespace DevExpress.Xpf.Core.Shortcuts { static class NamespaceMarker { } }
namespace DevExpress.Xpf.Core.Serialization { static class NamespaceMarker { } }
namespace DevExpress.Utils.Helpers { static class NamespaceMarker { } }
namespace DevExpress.Data.Helpers { static class NamespaceMarker { } }
namespace DevExpress.DemoData.Services { static class NamespaceMarker { } }
namespace DevExpress.DemoData.Helpers.Localization { static class NamespaceMarker { } }
namespace DevExpress.DemoData.CodedUISupport.TestClassGenerators { static class NamespaceMarker { } }
