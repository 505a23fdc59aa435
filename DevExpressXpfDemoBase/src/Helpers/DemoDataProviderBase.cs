using System;
using System.Linq;
using System.Data;
using System.Data.OleDb;
using System.IO;
using System.Reflection;
using DevExpress.Utils;
using System.Windows.Interop;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public abstract class DemoDataProviderBase {
        static readonly DataTable EmptyTable = new DataTable();
        DataSet dataSet;
        public abstract string DBName { get; }
        public abstract string XmlName { get; }
        public abstract Assembly DataAssembly { get; }
        protected abstract ILoadDataAction CreateLoadAction();

        public DataSet DataSet {
            get {
                if(dataSet == null) {
                    dataSet = LoadData(CreateLoadAction());
                }
                return dataSet;
            }
        }
        public static DataView EmptyView {
            get { return EmptyTable.DefaultView; }
        }

        public DataView GetSharedDataView(LoadDataActionBase loadDataAction) {
            return GetDataView(DataSet, loadDataAction);
        }
        public DataView GetNewDataView(LoadDataActionBase loadDataAction) {
            return GetDataView(LoadData(loadDataAction), loadDataAction);
        }
        public DataView GetDataView(DataSet ds, LoadDataActionBase loadDataAction) {
            if(ds.Tables.Contains(loadDataAction.DataTableName))
                return ds.Tables[loadDataAction.DataTableName].DefaultView;
            return EmptyView;
        }
        DataSet LoadData(ILoadDataAction loadDataAction) {
#if SL
            if(false) {
#else
            if(BrowserInteropHelper.IsBrowserHosted) {
#endif
                return LoadDataFromXml(DataAssembly, DevExpress.Utils.AssemblyHelper.CombineUri(DemoHelper.DataPath, XmlName));
            }
            string mdbFileName = DemoHelper.FindFile(DBName, DemoHelper.DataPath);
            if(string.IsNullOrEmpty(mdbFileName)) {
                return LoadDataFromXml(DataAssembly, AssemblyHelper.CombineUri(DemoHelper.DataPath, XmlName));
            } else {
                return LoadDataFromMDB(mdbFileName, loadDataAction);
            }
        }
        static DataSet LoadDataFromXml(Assembly dataAssembly, string xmlName) {
            DataSet ds = new DataSet();
            using(Stream stream = AssemblyHelper.GetResourceStream(dataAssembly, xmlName, true))
#if SL
            if(false) { 
#else
            if(BrowserInteropHelper.IsBrowserHosted) {
#endif
                ds.ReadXml(stream);
            }
            else {
                ds.ReadXmlSchema(stream);
            }
            return ds;
        }
        static DataSet LoadDataFromMDB(string mdbFileName, ILoadDataAction loadDataAction) {
            DataSet ds = new DataSet();
            using(OleDbConnection connection = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + mdbFileName))
            using(OleDbDataAdapter adapter = new OleDbDataAdapter()) {
                adapter.MissingSchemaAction = MissingSchemaAction.AddWithKey;
                loadDataAction.LoadData(ds, adapter, connection);
            }
            return ds;
        }
    }
}
