/*
 * Fills a `DataSet` from an OLE DB connection through small composable load actions. Each action
 * builds a SELECT statement, or takes a given one. It puts that statement on the caller's shared
 * adapter as its `SelectCommand`, then fills a named table in the data set. `LoadMultipleAction`
 * chains several actions over the same data set, adapter and connection.
 */
using System;
using System.Linq;
using System.Data;
using System.Data.OleDb;
using DevExpress.DemoData.CodedUISupport.TestClassGenerators;
using System.Windows;
using DevExpress.Utils;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// `TableName` is the source table. `DataTableName` is the data set table to fill, and it
    /// equals `TableName` unless a subclass overrides it.
    /// </summary>
    public abstract class LoadDataActionBase : ILoadDataAction {
        public LoadDataActionBase(string tableName) {
            TableName = tableName;
        }
        public abstract void LoadData(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection);
        protected string TableName { get; private set; }
        public virtual string DataTableName {
            get {
                return TableName;
            }
        }
        /// <summary>
        /// Doubles each closing bracket so the name stays one bracketed identifier: "a]b" becomes
        /// "[a]]b]" once wrapped. Null passes through and prints as empty in the format string.
        /// </summary>
        static string EscapeIdentifier(string name) {
            return name == null ? null : name.Replace("]", "]]");
        }
        protected static void LoadDataCore(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection, string tableName) {
            LoadDataCore(
                ds, adapter, connection, tableName,
                string.Format("select * from [{0}]", EscapeIdentifier(tableName))
            );
        }
        protected static void LoadDataCore(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection, string tableName, string select) {
            // The adapter is shared, so every call replaces whatever command the previous action
            // left on it.
            adapter.SelectCommand = new OleDbCommand(select, connection);
            adapter.Fill(ds, tableName);
        }
        /// <summary>
        /// Reads from `tableName` but fills `dataTableName`. For example, "Orders", "City",
        /// "Cities" runs "select DISTINCT [City] from [Orders]" into table "Cities".
        /// </summary>
        protected static void LoadDistinctDataCore(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection, string tableName, string fieldName, string dataTableName) {
            LoadDataCore(
                ds, adapter, connection, dataTableName,
                string.Format("select DISTINCT [{1}] from [{0}]", EscapeIdentifier(tableName), EscapeIdentifier(fieldName))
            );
        }
    }
    public class LoadSingleTableAction : LoadDataActionBase {
        public LoadSingleTableAction(string dataTableName)
            : base(dataTableName) {
        }
        public override void LoadData(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection) {
            LoadDataCore(ds, adapter, connection, DataTableName);
        }
    }
    /// <summary>
    /// Reads distinct values of one field. Its data set table name comes from the constructor
    /// rather than from the source table.
    /// </summary>
    public class LoadDistinctTableAction : LoadDataActionBase {
        private string fieldName;
        private string dataTableName;
        public LoadDistinctTableAction(string tableName, string fieldName, string dataTableName)
            : base(tableName) {
            this.fieldName = fieldName;
            this.dataTableName = dataTableName;
        }
        public override void LoadData(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection) {
            LoadDistinctDataCore(ds, adapter, connection, TableName, fieldName, DataTableName);
        }
        public override string DataTableName {
            get {
                return dataTableName;
            }
        }
    }
    /// <summary>
    /// Runs the given query text as is, with no escaping, and fills the table named by `tableName`.
    /// </summary>
    public class LoadQueryAction : LoadDataActionBase {
        private string query;
        public LoadQueryAction(string tableName, string query)
            : base(tableName) {
            this.query = query;
        }
        public override void LoadData(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection) {
            LoadDataCore(ds, adapter, connection, TableName, query);
        }
    }
    public class LoadMultipleAction : ILoadDataAction {
        private ILoadDataAction[] actions;
        public LoadMultipleAction(params ILoadDataAction[] actions) {
            this.actions = actions;
        }
        /// <summary>
        /// Runs the actions in array order against the same data set, adapter and connection. An
        /// empty list loads nothing.
        /// </summary>
        public void LoadData(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection) {
            foreach (ILoadDataAction action in actions) {
                action.LoadData(ds, adapter, connection);
            }
        }
    }
}
