using System;
using System.ServiceModel;
using System.ServiceModel.Channels;

namespace DevExpress.DemoBase.DemoTesting {
    public static class ServiceHelper {
        /// <summary>
        /// The binding shared by the demo test service and its clients: plain HTTP, with limits
        /// raised for long error reports and generous timeouts for slow demo steps.
        /// </summary>
        public static Binding GetBinding() {
            BasicHttpBinding binding = new BasicHttpBinding(BasicHttpSecurityMode.None);
            binding.MaxReceivedMessageSize = 16 * 1024 * 1024;
            binding.ReaderQuotas.MaxStringContentLength = 16 * 1024 * 1024;
            binding.SendTimeout = binding.ReceiveTimeout = TimeSpan.FromMinutes(10);
            return binding;
        }
    }
}
