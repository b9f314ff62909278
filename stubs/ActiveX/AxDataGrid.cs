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
            // A Button column shows its button at the right of the current cell; ButtonClick is
            // raised by a click on that button, not by a click elsewhere in the cell.
            grid.CellPainting += (s, e) =>
            {
                if (!IsButtonCell(e.RowIndex, e.ColumnIndex) || grid.CurrentCell != grid[e.ColumnIndex, e.RowIndex]) return;
                e.Paint(e.CellBounds, DataGridViewPaintParts.All);
                ControlPaint.DrawComboButton(e.Graphics, ButtonBounds(e.CellBounds), ButtonState.Normal);
                e.Handled = true;
            };
            grid.CellMouseClick += (s, e) =>
            {
                if (IsButtonCell(e.RowIndex, e.ColumnIndex) && e.X >= grid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false).Width - ButtonWidth)
                    ButtonClick?.Invoke(this, new DDataGridEvents_ButtonClickEvent((short)e.ColumnIndex));
            };
        }

        internal DataGridView Grid => grid;

        const int ButtonWidth = 16;
        bool IsButtonCell(int row, int column) => row >= 0 && column >= 0 && column < Columns.Count && Columns[column].Button;
        static System.Drawing.Rectangle ButtonBounds(System.Drawing.Rectangle cell) =>
            new System.Drawing.Rectangle(cell.Right - ButtonWidth - 1, cell.Top, ButtonWidth, cell.Height - 1);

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
            // The grid shows the rows in the order of its source; a header click sorts nothing.
            c.SortMode = DataGridViewColumnSortMode.NotSortable;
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
