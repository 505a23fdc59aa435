/*
 * Gives demos shared access to the car database tables through one lazily created provider. Each
 * view property asks the provider for the DefaultView of a table in its single cached DataSet, so
 * every caller of Cars, for example, gets the same view object and shares its sort and filter. A
 * table missing from the loaded data yields a shared empty view instead. The DataSet is filled on
 * the first access of any property.
 */
using System.Data;
using System.Data.OleDb;
using System.Reflection;
using DevExpress.Xpf.Core.Native;
using DevExpress.Xpf.DemoBase.Helpers;
using DevExpress.Utils;
using System.Windows.Interop;

namespace DevExpress.Xpf.DemoBase {
    public static class CarsDBData {
        #region Data Source
        /// <summary>
        /// Stays null until DataProvider first runs; every later access reuses the same provider
        /// and its DataSet.
        /// </summary>
        static CarsDBDataProvider dataProvider;
        public static DataSet DataSet {
            get { return DataProvider.DataSet; }
        }

        public static DataView Cars {
            get { return DataProvider.GetSharedDataView(CarsDBDataProvider.CarsAction); }
        }
        public static DataView CarScheduling {
            get { return DataProvider.GetSharedDataView(CarsDBDataProvider.CarSchedulingAction); }
        }
        public static DataView UsageType {
            get { return DataProvider.GetSharedDataView(CarsDBDataProvider.UsageTypeAction); }
        }

        static CarsDBDataProvider DataProvider {
            get {
                if(dataProvider == null) {
                    dataProvider = new CarsDBDataProvider();
                }
                return dataProvider;
            }
        }
        #endregion
        class CarsDBDataProvider : DemoDataProviderBase {
            /// <summary>
            /// Each action is the key that GetSharedDataView uses to pick a table, so the view
            /// properties below must pass these same instances.
            /// </summary>
            public static readonly LoadDataActionBase CarsAction = new LoadSingleTableAction("Cars");
            public static readonly LoadDataActionBase CarSchedulingAction = new LoadSingleTableAction("CarScheduling");
            public static readonly LoadDataActionBase CitiesAction = new LoadSingleTableAction("Cities");
            public static readonly LoadDataActionBase CustomersAction = new LoadSingleTableAction("Customers");
            public static readonly LoadDataActionBase OrdersAction = new LoadSingleTableAction("Orders");
            public static readonly LoadDataActionBase UsageTypeAction = new LoadSingleTableAction("UsageType");

            /// <summary>
            /// The base class searches the demo data path for DBName and falls back to XmlName in
            /// DataAssembly's resources when no file is found.
            /// </summary>
            public override string DBName {
                get { return "carsdb.mdb"; }
            }
            public override string XmlName {
                get { return "carsdb.xml"; }
            }
            public override Assembly DataAssembly {
                get { return typeof(CarsDBDataProvider).Assembly; }
            }
            /// <summary>
            /// Bundles all six table actions so the first DataSet access loads them in one pass;
            /// Cities, Customers and Orders are loaded but get no view property here.
            /// </summary>
            protected override ILoadDataAction CreateLoadAction() {
                return new LoadMultipleAction(new ILoadDataAction[] {
                    CarsAction, CarSchedulingAction, CitiesAction, CustomersAction, OrdersAction,
                    UsageTypeAction
                });
            }
        }
    }
}
