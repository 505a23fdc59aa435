/*
 * Declares a parameterless, result-less action contract for demo testing code.
 */
using System.Windows;
using System.ServiceModel.Channels;
using DevExpress.Xpf.DemoBase;
using DevExpress.Utils;
namespace DevExpress.Xpf.DemoBase.DemoTesting {
    public interface IAction {
        void DoAction();
    }
}
