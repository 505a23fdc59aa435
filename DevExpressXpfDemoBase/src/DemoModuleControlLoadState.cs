/*
 * Declares a two-value enum for whether a demo module control's loading has finished or is still
 * in progress.
 */
using DevExpress.Xpf.DemoBase.Helpers;
using System.Windows;
using DevExpress.DemoBase.Helpers.ExceptionHandling;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using DevExpress.DemoData.Helpers;
using DevExpress.Utils;
using DevExpress.Xpf.DemoBase.DemoBase;
using DevExpress.DemoData.Helpers.Localization;     
namespace DevExpress.Xpf.DemoBase {
    public enum DemoModuleControlLoadState { Complete, InProgress }
}
