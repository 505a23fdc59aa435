/*
 * WCF service contract through which a tested demo reports errors, its alive state and test
 * completion, and asks for a fixture class name; each operation declares Exception as its fault
 * type.
 */
using System;
using System.ServiceModel;
namespace DevExpress.DemoBase.DemoTesting {
    [ServiceContract]
    public interface IWPFDemoTestService {
        [FaultContract(typeof(Exception))]
        [OperationContract]
        void OnError(string error);
        [OperationContract]
        [FaultContract(typeof(Exception))]
        string GetFixtureClassName();
        [OperationContract]
        [FaultContract(typeof(Exception))]
        void IAmAlive(string currentState);
        [OperationContract]
        [FaultContract(typeof(Exception))]
        void TestComplete();
    }
}
