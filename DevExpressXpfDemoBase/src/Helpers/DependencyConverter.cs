using System;
using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// Base of value converters whose settings are dependency properties. As a Freezable it takes
    /// the inheritance context of the resource dictionary or element that holds it, so bindings on
    /// its properties resolve.
    /// </summary>
    public abstract class DependencyConverter : Freezable {
        protected override Freezable CreateInstanceCore() {
            return (Freezable)Activator.CreateInstance(GetType());
        }
    }
}
