// Compile-only stand-in for the 2008 WPF Toolkit DataGrid (assembly WPFToolkit), with the members
// that 005_Examinations' XAML and code-behind use. Nothing here is drawn or edited: WPF does not
// run under Mono, so this assembly only lets the program compile.
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;
using System.Windows.Markup;
using System.Windows.Media;

[assembly: XmlnsDefinition("http://schemas.microsoft.com/wpf/2008/toolkit", "Microsoft.Windows.Controls")]

namespace Microsoft.Windows.Controls
{
    public class DataGrid : MultiSelector
    {
        public ObservableCollection<DataGridColumn> Columns { get; } = new ObservableCollection<DataGridColumn>();
        /// <summary>
        /// No columns are generated here whatever this value is, while the toolkit DataGrid builds
        /// columns from the items' properties when it is true.
        /// </summary>
        public bool AutoGenerateColumns { get; set; } = true;
        public bool IsReadOnly { get; set; }
        public bool CanUserAddRows { get; set; } = true;
        public bool CanUserDeleteRows { get; set; } = true;
        public Brush AlternatingRowBackground { get; set; }
        public Brush HorizontalGridLinesBrush { get; set; }
        public Brush VerticalGridLinesBrush { get; set; }
        public DataGridLength ColumnWidth { get; set; }
        public ScrollBarVisibility HorizontalScrollBarVisibility { get; set; }
        public ScrollBarVisibility VerticalScrollBarVisibility { get; set; }

        public event EventHandler<DataGridRowEditEndingEventArgs> RowEditEnding;
        public event EventHandler<DataGridCellEditEndingEventArgs> CellEditEnding;
        public event SelectedCellsChangedEventHandler SelectedCellsChanged;

        /// <summary>
        /// The body is empty in this stub; the toolkit DataGrid scrolls the row of item into view.
        /// </summary>
        public void ScrollIntoView(object item) { }

        protected virtual void OnRowEditEnding(DataGridRowEditEndingEventArgs e) { RowEditEnding?.Invoke(this, e); }
        protected virtual void OnCellEditEnding(DataGridCellEditEndingEventArgs e) { CellEditEnding?.Invoke(this, e); }
        protected virtual void OnSelectedCellsChanged(SelectedCellsChangedEventArgs e) { SelectedCellsChanged?.Invoke(this, e); }
    }

    public enum DataGridEditAction { Cancel, Commit }

    public abstract class DataGridColumn : DependencyObject
    {
        public object Header { get; set; }
        public bool IsReadOnly { get; set; }
        public Visibility Visibility { get; set; }
    }

    public abstract class DataGridBoundColumn : DataGridColumn
    {
        public BindingBase Binding { get; set; }
        public Style ElementStyle { get; set; }
    }

    public class DataGridTextColumn : DataGridBoundColumn { }

    public class DataGridHyperlinkColumn : DataGridBoundColumn { }

    public class DataGridTemplateColumn : DataGridColumn
    {
        public DataTemplate CellTemplate { get; set; }
    }

    public class DataGridRow : Control
    {
        public object Item { get; set; }
    }

    public class DataGridRowEditEndingEventArgs : EventArgs
    {
        public DataGridRowEditEndingEventArgs(DataGridRow row, DataGridEditAction editAction) { Row = row; EditAction = editAction; }
        public bool Cancel { get; set; }
        public DataGridRow Row { get; }
        public DataGridEditAction EditAction { get; }
    }

    public class DataGridCellEditEndingEventArgs : EventArgs
    {
        public DataGridCellEditEndingEventArgs(DataGridColumn column, DataGridRow row, FrameworkElement editingElement, DataGridEditAction editAction)
        {
            Column = column; Row = row; EditingElement = editingElement; EditAction = editAction;
        }
        public bool Cancel { get; set; }
        public DataGridColumn Column { get; }
        public DataGridRow Row { get; }
        public FrameworkElement EditingElement { get; }
        public DataGridEditAction EditAction { get; }
    }

    /// <summary>
    /// These args carry no members here, unlike the toolkit's, which list the cells added to and
    /// removed from the selection.
    /// </summary>
    public class SelectedCellsChangedEventArgs : EventArgs { }

    public delegate void SelectedCellsChangedEventHandler(object sender, SelectedCellsChangedEventArgs e);
}
