// Stand-in: ADOR, the ADO recordset (COM, not to be had under Mono). Only the members the code
// calls, behaving as ADO's client cursor: Open(sql, connectionString, ...) keeps a SELECT's rows
// in a DataTable (any other statement is just run and leaves the recordset closed); AddNew,
// field assignments, Update and Delete write back through the provider's command builder.
// Provider=SQLOLEDB / SQLNCLI (or none) hands on to SqlClient, Jet / ACE to OfficeStandIn.JetDatabase.
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using OfficeStandIn;

namespace ADOR
{
    public enum CursorTypeEnum { adOpenUnspecified = -1, adOpenForwardOnly = 0, adOpenKeyset = 1, adOpenDynamic = 2, adOpenStatic = 3 }
    public enum LockTypeEnum { adLockUnspecified = -1, adLockReadOnly = 1, adLockPessimistic = 2, adLockOptimistic = 3, adLockBatchOptimistic = 4 }
    public enum CursorLocationEnum { adUseNone = 1, adUseServer = 2, adUseClient = 3 }
    public enum ObjectStateEnum { adStateClosed = 0, adStateOpen = 1, adStateConnecting = 2, adStateExecuting = 4, adStateFetching = 8 }
    public enum AffectEnum { adAffectCurrent = 1, adAffectGroup = 2, adAffectAll = 3 }

    public class Recordset : IListSource
    {
        DataTable table;
        DataView view;
        DbDataAdapter adapter;
        DbCommandBuilder builder;
        JetDatabase jet;
        DataRow pending;
        int position;
        bool edited, deletedCurrent;
        object filter = "";
        string source, connectionString;

        public CursorLocationEnum CursorLocation { get; set; } = CursorLocationEnum.adUseServer;
        public int State => table == null ? (int)ObjectStateEnum.adStateClosed : (int)ObjectStateEnum.adStateOpen;
        public Fields Fields { get; }

        public Recordset() { Fields = new Fields(this); }

        /// <summary>
        /// CursorType and LockType are ignored in this stub, so every recordset can be updated and
        /// moved backwards. ADO's defaults, a forward-only read-only cursor, refuse both.
        /// </summary>
        public void Open(object Source = null, object ActiveConnection = null, CursorTypeEnum CursorType = CursorTypeEnum.adOpenUnspecified,
            LockTypeEnum LockType = LockTypeEnum.adLockUnspecified, int Options = -1)
        {
            if (table != null) throw new InvalidOperationException("Operation is not allowed when the object is open.");
            source = Convert.ToString(Source);
            connectionString = Convert.ToString(ActiveConnection);
            Load();
        }

        void Load()
        {
            DbProviderFactory factory;
            DbConnection connection;
            if (JetDatabase.IsJet(connectionString))
            {
                jet = jet ?? JetDatabase.Open(connectionString);
                factory = JetDatabase.Factory;
                connection = jet.Connection;
            }
            else
            {
                var b = new DbConnectionStringBuilder { ConnectionString = connectionString };
                b.Remove("Provider");
                factory = SqlClientFactory.Instance;
                connection = new SqlConnection(b.ConnectionString);
            }
            var command = connection.CreateCommand();
            command.CommandText = jet != null ? jet.Translate(source) : source;
            adapter = factory.CreateDataAdapter();
            adapter.SelectCommand = command;
            builder = factory.CreateCommandBuilder();
            builder.DataAdapter = adapter;
            var t = new DataTable();
            adapter.Fill(t);
            jet?.Save();
            if (t.Columns.Count == 0) { Close(); return; }
            table = t;
            view = new DataView(table);
            ApplyFilter();
        }

        void ApplyFilter()
        {
            view.RowFilter = filter is string s ? s : "";
            position = 0;
            pending = null;
            edited = deletedCurrent = false;
        }

        DataTable Table => table ?? throw new InvalidOperationException("Operation is not allowed when the object is closed.");

        internal DataRow Current
        {
            get
            {
                if (pending != null) return pending;
                if (Table == null || deletedCurrent || position < 0 || position >= view.Count)
                    throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.");
                return view[position].Row;
            }
        }

        internal DataColumnCollection Columns => Table.Columns;
        internal void Edited() => edited = true;

        public bool EOF => pending == null && !deletedCurrent && position >= view?.Count;
        public bool BOF => pending == null && (position < 0 || view?.Count == 0);
        /// <summary>
        /// Gives the row count for any open recordset and -1 when closed. ADO gives -1 for a
        /// forward-only cursor and raises an error when closed.
        /// </summary>
        public int RecordCount => view?.Count ?? -1;

        /// <summary>ADO's Filter: a criteria string (as DataView's RowFilter reads it), or "" / 0 for none.</summary>
        public object Filter
        {
            get => filter;
            // Any non-string value clears the filter here, whereas ADO applies FilterGroupEnum
            // constants and bookmark arrays.
            set { Leave(); filter = value is string ? value : ""; ApplyFilter(); }
        }

        /// <summary>ADO's Sort (client cursor): field names with ASC / DESC, as DataView's Sort reads them; moves to the first record.</summary>
        public string Sort
        {
            get => view?.Sort ?? "";
            set { Leave(); view.Sort = value; position = 0; deletedCurrent = false; }
        }

        void Leave()
        {
            if (edited || pending != null) Update();
        }

        public void MoveFirst() { Leave(); position = 0; deletedCurrent = false; }
        public void MoveLast() { Leave(); position = view.Count - 1; deletedCurrent = false; }
        /// <summary>
        /// Moving back while BOF is already true only lowers the position, where ADO raises an
        /// error.
        /// </summary>
        public void MovePrevious() { Leave(); position--; deletedCurrent = false; }

        public void MoveNext()
        {
            if (EOF) throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.");
            Leave();
            if (!deletedCurrent) position++;
            deletedCurrent = false;
        }

        /// <summary>
        /// FieldList and Values are ignored, unlike ADO, which assigns them.
        /// </summary>
        public void AddNew(object FieldList = null, object Values = null)
        {
            Leave();
            pending = Table.NewRow();
            edited = true;
        }

        /// <summary>Writes the new or edited record, and any other change to the rows, back to the database.</summary>
        public void Update(object Fields = null, object Values = null)
        {
            if (pending != null)
            {
                Table.Rows.Add(pending);
                pending = null;
                position = view.Count - 1;
            }
            edited = false;
            Save();
        }

        void Save()
        {
            adapter.Update(Table);
            jet?.Save();
        }

        public void CancelUpdate()
        {
            if (pending != null) pending = null;
            else if (edited) Current.RejectChanges();
            edited = false;
        }

        /// <summary>
        /// AffectRecords is ignored, so only the current row goes, whereas ADO's adAffectGroup
        /// deletes every filtered record.
        /// </summary>
        public void Delete(AffectEnum AffectRecords = AffectEnum.adAffectCurrent)
        {
            Current.Delete();
            Save();
            deletedCurrent = true;
        }

        public void Requery(int Options = -1)
        {
            Close();
            Load();
        }

        public void Close()
        {
            if (table == null && adapter == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
            table = null;
            view = null;
            adapter = null;
            builder = null;
            pending = null;
            if (jet != null) { jet.Dispose(); jet = null; }
        }

        bool IListSource.ContainsListCollection => false;
        IList IListSource.GetList() => view;
    }

    public class Fields : IEnumerable
    {
        readonly Recordset rs;
        internal Fields(Recordset rs) { this.rs = rs; }
        public int Count => rs.Columns.Count;
        public Field this[object Index] => new Field(rs, Index is string name ? rs.Columns[name] ?? throw new IndexOutOfRangeException("Item cannot be found in the collection: " + name)
                                                                             : rs.Columns[Convert.ToInt32(Index)]);
        public IEnumerator GetEnumerator()
        {
            foreach (DataColumn c in rs.Columns) yield return new Field(rs, c);
        }
    }

    public class Field
    {
        readonly Recordset rs;
        readonly DataColumn column;
        internal Field(Recordset rs, DataColumn column) { this.rs = rs; this.column = column; }
        public string Name => column.ColumnName;
        public object Value
        {
            get => rs.Current[column];
            set { rs.Current[column] = value ?? DBNull.Value; rs.Edited(); }
        }
        public int ActualSize => Convert.ToString(Value).Length;
        /// <summary>A field used as a value stands for its Value (ADO's default property), as in UCase(rs.Fields(1)).</summary>
        public static implicit operator string(Field f) => Convert.ToString(f.Value);
        public int DefinedSize => column.MaxLength;
    }
}
