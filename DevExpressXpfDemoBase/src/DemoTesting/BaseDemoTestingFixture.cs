using System;
using DevExpress.Xpf.DemoBase.TestUtils;

namespace DevExpress.Xpf.DemoBase.DemoTesting {
    /// <summary>
    /// A fixture that drives the demo shell through IDemoBaseTesting: it first waits for the first
    /// demo module to appear, and offers the actions that open a given demo.
    /// </summary>
    public abstract class BaseDemoTestingFixture : BaseTestingFixture {
        protected BaseDemoTestingFixture() {
            DemoBaseTesting = new DemoBaseTesting();
        }
        public IDemoBaseTesting DemoBaseTesting { get; private set; }

        protected override void CreateActions() {
            base.CreateActions();
            AddConditionAction(() => DemoBaseTesting.FirstModuleLoaded, null);
        }
        /// <summary>
        /// Opens demo and waits until it has appeared; with checkModuleLoad set, a demo that
        /// failed to load (DemoModuleException set) is logged.
        /// </summary>
        protected void CreateSetCurrentDemoActions(DemoDescription demo, bool checkModuleLoad) {
            AddEventAction(DemoBaseTesting.DemoModuleAppearEvent, null, () => DemoBaseTesting.SetCurrentDemo(demo));
            if(checkModuleLoad) {
                AddSimpleAction(() => AssertLog.IsTrue(DemoBaseTesting.DemoModuleException == null,
                    string.Format("Module {0} failed to load: {1}", demo.Title, DemoBaseTesting.DemoModuleException)));
            }
        }
    }
}
