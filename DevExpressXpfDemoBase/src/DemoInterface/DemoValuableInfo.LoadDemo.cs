using DevExpress.Xpf.DemoBase.DemoBase;

namespace DevExpress.Xpf.DemoBase.DemoInterface {
    public partial class DemoValuableInfo {
        /// <summary>
        /// Takes the current module away (reporting its demo as unloaded), makes demoDescription
        /// current and shows its module. Null loads nothing, which the shell reads as closing.
        /// </summary>
        public override void LoadDemo(DemoDescription demoDescription) {
            DisappearDemo();
            DemoDescription = demoDescription;
            oldDemoDescription = demoDescription;
            AppearDemo();
        }
    }
}
