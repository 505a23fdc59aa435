/*
 * Visits every demo in turn as a stress test. After each demo module unloads, it forces garbage
 * collection and compares total managed memory with the reading taken at the previous unload. The
 * test fails when memory grew by more than 1024 KB.
 */
using System;
using DevExpress.Utils;
using DevExpress.Xpf.DemoBase.DemoBase;
using DevExpress.Xpf.DemoBase.DemoBase.Native;
using DevExpress.Xpf.DemoBase.Helpers;
using DevExpress.Xpf.DemoBase.TestUtils;
using DevExpress.Xpf.Core;
namespace DevExpress.Xpf.DemoBase.DemoTesting {
	public class MemoryLeaksHardTestingFixture : BaseDemoTestingFixture {
		/// <summary>
		/// Memory reading in KB from the previous unload. It stays 0 until the first unload, which
		/// disables the check for that unload.
		/// </summary>
		double freeMemorySize = 0.0;
		public MemoryLeaksHardTestingFixture() {
			DemoBaseTesting.DemoModuleUnloadedEvent.AddHandler(OnDemoModuleUnloaded);
		}
		protected override void CreateActions() {
			base.CreateActions();
			foreach(DemoDescription description in DemoBasePartsBase.Parts.DemoStaticInfo.DemoDescriptions) {
				CreateSetCurrentDemoActions(description, false);
			}
		}
		void OnDemoModuleUnloaded(object sender, EventArgs e) {
			UnloadEventArgs args = (UnloadEventArgs)e;
			MemoryLeaksHelper.GarbageCollect();
			// Bytes divided by 1024 give KB, so the limit below is 1 MB. Example: 51200 KB before
			// and 52300 KB now is a growth of 1100, which is over 1024, so the assert fails.
			double memorySize = (double)GC.GetTotalMemory(true) / 1024;
			DemoDescription demo = (DemoDescription)args.DemoHandle;
			// The first unload has no baseline yet and is not checked.
			if(demo != null && freeMemorySize > 0) {
				AssertLog.IsTrue(memorySize - freeMemorySize <= 1024, string.Format("Memory leaks in module: {0}", demo.Title));
			}
			// The baseline moves even after a failure, so each jump is reported once rather than
			// on every later module.
			freeMemorySize = memorySize;
		}
	}
}
