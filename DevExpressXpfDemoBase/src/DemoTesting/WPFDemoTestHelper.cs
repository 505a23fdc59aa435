/*
 * Declares two parameterless delegate types, one returning a bool and one returning a
 * FrameworkElement.
 */
using System.Windows;
using System.ServiceModel.Channels;
using DevExpress.Xpf.DemoBase;
using DevExpress.Utils;
namespace DevExpress.Xpf.DemoBase.DemoTesting {
    public delegate bool Condition();
    public delegate FrameworkElement GetFrameworkElementDelegate();
}
