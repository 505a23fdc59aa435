// Namespaces of this library that its files import but take no member from
// (DevExpress.Xpf.DemoBase.Settings, .Native, DevExpress.DemoBase.Helpers and
// .ExceptionHandling). A C# namespace exists only through a type, so each holds one internal marker.
namespace DevExpress.Xpf.DemoBase.Settings { static class NamespaceMarker { } }
namespace DevExpress.Xpf.DemoBase.Native { static class NamespaceMarker { } }
namespace DevExpress.DemoBase.Helpers { static class NamespaceMarker { } }
namespace DevExpress.DemoBase.Helpers.ExceptionHandling { static class NamespaceMarker { } }
