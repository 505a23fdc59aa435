/*
 * Supplies the testing code with an IWPFDemoTestService. It is either a WCF channel to a given
 * address using the shared binding, defaulting to a fixed local endpoint, or an implementation
 * that ignores every report.
 */
using DevExpress.DemoBase.DemoTesting;
using System.ServiceModel;
using System.ServiceModel.Channels;
using System.ServiceModel.Description;

namespace DevExpress.Xpf.DemoBase.DemoTesting {
	public class TestServiceHelper {
		public static IWPFDemoTestService GetTestService(string serviceUri) {
			Binding binding = ServiceHelper.GetBinding();
			EndpointAddress address = new EndpointAddress(serviceUri);
			ChannelFactory<IWPFDemoTestService> factory = new ChannelFactory<IWPFDemoTestService>(binding, address);
			// A new channel factory is built on every call.
			return factory.CreateChannel();
		}
		public static IWPFDemoTestService GetTestService() {
			return GetTestService("http://localhost:7890/WPFDemoTestService");
		}
	}
	/// <summary>
	/// Ignores errors, heartbeats and completion. It only answers the fixture query with the type
	/// name it was built with.
	/// </summary>
	internal class EmptyTestService : IWPFDemoTestService {
		readonly string testFixtureTypeName;
		public EmptyTestService(string testFixtureTypeName) {
			this.testFixtureTypeName = testFixtureTypeName;
		}
		void IWPFDemoTestService.OnError(string error) { }
		string IWPFDemoTestService.GetFixtureClassName() { return testFixtureTypeName; }
		void IWPFDemoTestService.IAmAlive(string currentState) { }
		void IWPFDemoTestService.TestComplete() { }
	}
}
