// Stand-in: AxMSDataGridLib.AxDataGrid, the VB6 DataGrid ActiveX control (msdatgrd.ocx), which
// can't be had here; derived from Control, as AxHost throws under Mono when shown. It shows and
// edits its DataSource (an ADOR recordset, a DataTable or a DataView) in a DataGridView; edits to
// a recordset are written back through the recordset's Update. Only the members the code calls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

namespace AxMSDataGridLib
{
    public class DDataGridEvents_ButtonClickEvent
    {
        public short colIndex;
        public DDataGridEvents_ButtonClickEvent(short colIndex) { this.colIndex = colIndex; }
    }

    public delegate void DDataGridEvents_ButtonClickEventHandler(object sender, DDataGridEvents_ButtonClickEvent e);

    public class AxDataGrid : Control, ISupportInitialize
    {
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false };
        object dataSource;
        bool allowUpdate = true;

        public event DDataGridEvents_ButtonClickEventHandler ButtonClick;

        public AxDataGrid()
        {
            Columns = new MSDataGridLib.Columns(this);
            Controls.Add(grid);
            grid.DataBindingComplete += (s, e) => Columns.Apply();
            grid.RowValidated += (s, e) => Save();
            // Mono's DataGridView leaves a bound row in edit and raises no RowValidated when the
            // user moves on: an edited cell of a stored row is committed when its edit ends.
            grid.CellEndEdit += (s, e) =>
            {
                if (e.RowIndex < 0 || grid.Rows[e.RowIndex].IsNewRow || !(grid.Rows[e.RowIndex].DataBoundItem is DataRowView v) || v.IsNew) return;
                v.EndEdit();
                Save();
            };
            grid.UserDeletedRow += (s, e) => Save();
            grid.CellClick += (s, e) =>
            {
                if (e.RowIndex >= 0 && e.ColumnIndex >= 0 && e.ColumnIndex < Columns.Count && Columns[e.ColumnIndex].Button)
                    ButtonClick?.Invoke(this, new DDataGridEvents_ButtonClickEvent((short)e.ColumnIndex));
            };
        }

        internal DataGridView Grid => grid;

        /// <summary>Kept for the designer; the stand-in has no ActiveX state.</summary>
        [Browsable(false)]
        public AxHost.State OcxState { get; set; }

        public MSDataGridLib.Columns Columns { get; }

        public object DataSource
        {
            get => dataSource;
            set
            {
                if (grid.IsCurrentCellInEditMode) grid.EndEdit();
                dataSource = value;
                grid.DataSource = value;
                Columns.Reset(Table(value));
            }
        }

        static DataTable Table(object source) =>
            source is DataTable t ? t : source is DataView v ? v.Table
            : (source as IListSource)?.GetList() is DataView lv ? lv.Table : null;

        void Save()
        {
            if (dataSource is ADOR.Recordset rs && rs.State == (int)ADOR.ObjectStateEnum.adStateOpen && Table(rs)?.GetChanges() != null) rs.Update();
        }

        public bool AllowAddNew { get => grid.AllowUserToAddRows; set => grid.AllowUserToAddRows = value; }
        public bool AllowDelete { get => grid.AllowUserToDeleteRows; set => grid.AllowUserToDeleteRows = value; }
        public bool AllowUpdate { get => allowUpdate; set { allowUpdate = value; Columns.Apply(); } }
        public bool AllowArrows { get => grid.StandardTab == false; set => grid.StandardTab = !value; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace MSDataGridLib
{
    /// <summary>A column of the grid: its settings are kept and put on the DataGridView's column.</summary>
    public class Column
    {
        readonly Columns owner;
        internal readonly int Index;
        string caption;
        bool locked, visible = true, button;
        float width = -1;
        internal Column(Columns owner, int index, string caption) { this.owner = owner; Index = index; this.caption = caption; }

        public string Caption { get => caption; set { caption = value; owner.Apply(); } }
        public bool Locked { get => locked; set { locked = value; owner.Apply(); } }
        public bool Visible { get => visible; set { visible = value; owner.Apply(); } }
        public bool Button { get => button; set { button = value; owner.Apply(); } }
        public float Width { get => width; set { width = value; owner.Apply(); } }

        internal void ApplyTo(DataGridViewColumn c, bool allowUpdate)
        {
            c.HeaderText = caption;
            c.ReadOnly = locked || !allowUpdate;
            c.Visible = visible;
            if (width >= 0) c.Width = Math.Max(2, (int)width);
        }
    }

    public class Columns : System.Collections.IEnumerable
    {
        readonly AxMSDataGridLib.AxDataGrid grid;
        readonly List<Column> list = new List<Column>();
        internal Columns(AxMSDataGridLib.AxDataGrid grid) { this.grid = grid; }

        internal void Reset(DataTable table)
        {
            list.Clear();
            if (table != null)
                foreach (DataColumn c in table.Columns) list.Add(new Column(this, list.Count, c.ColumnName));
            Apply();
        }

        internal void Apply()
        {
            var cols = grid.Grid.Columns;
            foreach (var c in list)
                if (c.Index < cols.Count) c.ApplyTo(cols[c.Index], grid.AllowUpdate);
        }

        public int Count => list.Count;
        public Column this[object index] => list[Convert.ToInt32(index)];
        public System.Collections.IEnumerator GetEnumerator() => list.GetEnumerator();
    }
}
