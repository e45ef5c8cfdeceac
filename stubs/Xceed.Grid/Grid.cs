// Stand-in for Xceed.Grid (outside library, not available): a plain grid model that keeps its columns,
// rows and cell values and binds DataSource/DataMember to the rows of a list or DataTable.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Xceed.Grid
{
    /// <summary>
    /// Any key is stored and none is checked, unlike Xceed, which throws on an invalid key.
    /// </summary>
    public static class Licenser { public static string LicenseKey { get; set; } }

    public enum SortDirection { None = 0, Ascending = 1, Descending = 2 }
    public enum HorizontalAlignment { Default = 0, Left, Center, Right }
    public enum VerticalAlignment { Default = 0, Top, Center, Bottom }
    [Flags] public enum CellEditorDisplayConditions { None = 0, MouseOverCell = 1, MouseOverRow = 2, RowIsCurrent = 4, CellIsCurrent = 8, Always = 16 }
    public enum ScrollDirection { None = 0, Up, Down, PageUp, PageDown, Top, Bottom, Left, Right }
    public enum StatFunction { None = 0, Count, Sum, Average, Minimum, Maximum }

    public delegate void ValueChangingEventHandler(object sender, ValueChangingEventArgs e);
    public class ValueChangingEventArgs : EventArgs
    {
        public ValueChangingEventArgs(object oldValue, object newValue) { OldValue = oldValue; NewValue = newValue; }
        public object OldValue { get; }
        public object NewValue { get; set; }
        public bool Cancel { get; set; }
    }
    public delegate void AddingDataRowEventHandler(object sender, AddingDataRowEventArgs e);
    public class AddingDataRowEventArgs : EventArgs
    {
        public AddingDataRowEventArgs(DataRow row) { DataRow = row; }
        public DataRow DataRow { get; }
    }

    /// <summary>Common look of rows, cells and columns.</summary>
    public class GridElement : Component
    {
        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public HorizontalAlignment HorizontalAlignment { get; set; }
        public VerticalAlignment VerticalAlignment { get; set; }
        public virtual bool ReadOnly { get; set; }
        public bool Visible { get; set; } = true;
        public StringTrimming Trimming { get; set; }
        public object Tag { get; set; }
    }

    public class VisualGridElementStyle
    {
        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public HorizontalAlignment HorizontalAlignment { get; set; }
        public VerticalAlignment VerticalAlignment { get; set; }
    }

    public class Column : GridElement
    {
        public Column() { }
        public Column(string fieldName, Type dataType) { Initialize(fieldName); DataType = dataType; }
        public event EventHandler SortDirectionChanged;
        private SortDirection _sort;
        public string FieldName { get; set; } = "";
        public string Title { get; set; } = "";
        public Type DataType { get; set; } = typeof(object);
        public int Width { get; set; } = 75;
        public int MaxWidth { get; set; } = int.MaxValue;
        public int VisibleIndex { get; set; }
        public int Index => GridControl?.Columns.IndexOf(this) ?? -1;
        public bool CanBeSorted { get; set; } = true;
        public string FormatSpecifier { get; set; } = "";
        public Editors.CellEditorManager CellEditorManager { get; set; }
        public Viewers.CellViewerManager CellViewerManager { get; set; }
        /// <summary>The editing control of the older API (a GridComboBox, GridDateTimePicker...).</summary>
        public Control CellEditor { get; set; }
        public object CellViewer { get; set; }
        public CellEditorDisplayConditions CellEditorDisplayConditions { get; set; }
        public GridControl GridControl { get; internal set; }
        public SortDirection SortDirection
        {
            get => _sort;
            set { if (_sort == value) return; _sort = value; SortDirectionChanged?.Invoke(this, EventArgs.Empty); GridControl?.ApplySort(); }
        }
        public void Initialize(string fieldName) { FieldName = fieldName; if (string.IsNullOrEmpty(Title)) Title = fieldName; }
        /// <summary>An unbound column: its cells hold values of dataType that the code sets.</summary>
        public void Initialize(string fieldName, Type dataType) { Initialize(fieldName); DataType = dataType; }
        public override string ToString() => FieldName;
    }
    public class DataBoundColumn : Column
    {
        public DataBoundColumn() { }
        public DataBoundColumn(string fieldName) { Initialize(fieldName); }
    }

    public class Cell : GridElement
    {
        public event ValueChangingEventHandler ValueChanging;
        public event EventHandler ValueChanged;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event EventHandler MouseEnter;
        public event EventHandler MouseLeave;
        public event MouseEventHandler MouseDown;
        private object _value;
        public string FieldName { get; set; } = "";
        public CellRow ParentRow { get; internal set; }
        public Column ParentColumn => ParentRow?.GridControl?.Columns[FieldName];
        public GridControl GridControl => ParentRow?.GridControl;
        public bool IsBeingEdited { get; internal set; }
        public bool IsCurrent => GridControl != null && GridControl.CurrentCell == this;
        public string FormatSpecifier { get; set; } = "";
        public Editors.CellEditorManager CellEditorManager { get; set; }
        public Viewers.CellViewerManager CellViewerManager { get; set; }
        /// <summary>The editing control while the cell is being edited (set by its CellEditorManager).</summary>
        public Control CellEditorControl { get; internal set; }
        public override bool ReadOnly
        {
            get => base.ReadOnly || (ParentRow != null && ParentRow.ReadOnly);
            set => base.ReadOnly = value;
        }
        public virtual object Value
        {
            get => _value;
            set
            {
                if (Equals(_value, value)) return;
                var e = new ValueChangingEventArgs(_value, value);
                ValueChanging?.Invoke(this, e);
                if (e.Cancel) return;
                _value = e.NewValue;
                ParentRow?.WriteBack(this);
                ValueChanged?.Invoke(this, EventArgs.Empty);
                ParentRow?.OnCellValueChanged(this);
            }
        }
        internal void SetValueSilently(object v) { _value = v; }
        public void Initialize(string fieldName) { FieldName = fieldName; }
        public void PerformClick() => Click?.Invoke(this, EventArgs.Empty);
        public string GetDisplayText() => _value is IFormattable f && FormatSpecifier != "" ? f.ToString(FormatSpecifier, null) : Convert.ToString(_value);
        internal Cell CloneCell()
        {
            var c = (Cell)Activator.CreateInstance(GetType());
            c.FieldName = FieldName; c.BackColor = BackColor; c.ForeColor = ForeColor; c.Font = Font; c.Visible = Visible;
            c.HorizontalAlignment = HorizontalAlignment; c.VerticalAlignment = VerticalAlignment; c.base_ReadOnly = base.ReadOnly;
            c.FormatSpecifier = FormatSpecifier; c.CellEditorManager = CellEditorManager; c.CellViewerManager = CellViewerManager;
            c.ValueChanging = ValueChanging; c.ValueChanged = ValueChanged; c.Click = Click; c.DoubleClick = DoubleClick;
            c.MouseEnter = MouseEnter; c.MouseLeave = MouseLeave; c.MouseDown = MouseDown;
            return c;
        }
        private bool base_ReadOnly { set => base.ReadOnly = value; }
        public override string ToString() => GetDisplayText();
    }
    public class DataCell : Cell { }
    public class ColumnManagerCell : Cell { }
    public class GroupManagerCell : Cell { }
    public class SummaryCell : Cell
    {
        public string StatFieldName { get; set; } = "";
        public StatFunction StatFunction { get; set; }
        public string TitleFormat { get; set; } = "";
        public string TextFormat { get; set; } = "";
        public int RunningStatGroupLevel { get; set; }
        public StatFunction DefaultStatFunction => StatFunction;
    }

    public class CellCollection : IEnumerable<Cell>
    {
        private readonly List<Cell> _items = new List<Cell>();
        private readonly CellRow _row;
        internal CellCollection(CellRow row) { _row = row; }
        public int Count => _items.Count;
        public Cell this[int index] => _items[index];
        public Cell this[string fieldName] => _items.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public Cell this[Column column] => this[column.FieldName];
        public void Add(Cell cell) { cell.ParentRow = _row; _items.Add(cell); }
        public void Clear() => _items.Clear();
        public IEnumerator<Cell> GetEnumerator() => _items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => _items.GetEnumerator();
    }

    public class Row : GridElement, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public int Height { get; set; } = 18;
        public int MinHeight { get; set; }
        public int MaxHeight { get; set; }
        public GridControl GridControl { get; internal set; }
        public int Index => GridControl == null ? -1 : GridControl.DataRows.IndexOf(this as DataRow);
        public bool IsSelected
        {
            get => GridControl != null && GridControl.SelectedRows.Contains(this);
            set { if (GridControl == null || value == IsSelected) return; if (value) GridControl.SelectedRows.Add(this); else GridControl.SelectedRows.Remove(this); }
        }
        /// <summary>
        /// Empty here, and FirstVisibleRowIndex is not moved, unlike Xceed, which scrolls the row
        /// into view.
        /// </summary>
        public void BringIntoView() { }
        public virtual void Remove() => GridControl?.DataRows.Remove(this as DataRow);
    }

    public class CellRow : Row
    {
        public CellRow() { Cells = new CellCollection(this); }
        public event EventHandler CellValueChanged;
        public CellCollection Cells { get; }
        public bool IsBeingEdited { get; private set; }
        public void BeginEdit() { IsBeingEdited = true; }
        public void EndEdit() { IsBeingEdited = false; (GetSource() as DataRowView)?.EndEdit(); }
        public void CancelEdit() { IsBeingEdited = false; (GetSource() as DataRowView)?.CancelEdit(); }
        internal virtual object GetSource() => null;
        internal virtual void WriteBack(Cell cell) { }
        /// <summary>Raised by the row (the sender), after one of its cells took a new value.</summary>
        internal void OnCellValueChanged(Cell cell) => CellValueChanged?.Invoke(this, EventArgs.Empty);
    }

    public class DataRow : CellRow
    {
        public object SourceObject { get; internal set; }
        internal override object GetSource() => SourceObject;
        /// <summary>The value of the cell named fieldName (or at index).</summary>
        public object this[string fieldName] { get => Cells[fieldName]?.Value; set { var c = Cells[fieldName]; if (c != null) c.Value = value; } }
        public object this[int index] { get => Cells[index].Value; set => Cells[index].Value = value; }
        internal override void WriteBack(Cell cell)
        {
            if (GridControl != null) GridControl.OwnChanges++;
            try { WriteToSource(cell); } finally { if (GridControl != null) GridControl.OwnChanges--; }
        }
        private void WriteToSource(Cell cell)
        {
            switch (SourceObject)
            {
                case DataRowView v when v.Row.Table.Columns.Contains(cell.FieldName):
                    v[cell.FieldName] = cell.Value ?? DBNull.Value; break;
                case System.Data.DataRow r when r.Table.Columns.Contains(cell.FieldName):
                    r[cell.FieldName] = cell.Value ?? DBNull.Value; break;
                case null: break;
                default:
                    var p = TypeDescriptor.GetProperties(SourceObject)[cell.FieldName];
                    if (p != null && !p.IsReadOnly) p.SetValue(SourceObject, cell.Value); break;
            }
        }
        internal DataRow CloneTemplate(GridControl grid)
        {
            var r = new DataRow { GridControl = grid, BackColor = BackColor, ForeColor = ForeColor, Font = Font, Height = Height, ReadOnly = ReadOnly, VerticalAlignment = VerticalAlignment };
            foreach (var c in Cells) r.Cells.Add(c.CloneCell());
            return r;
        }
    }
    public class ColumnManagerRow : CellRow { public bool AllowColumnReorder { get; set; } = true; public bool AllowSort { get; set; } = true; }
    public class GroupByRow : Row
    {
        public bool AllowGroupingModification { get; set; } = true;
        public bool Indented { get; set; }
        public string NoGroupText { get; set; } = "";
    }
    public class GroupManagerRow : CellRow { public string TitleFormat { get; set; } = "%GroupTitle% : %GroupKey%"; }
    public class SummaryRow : CellRow
    {
        public string TextFormat { get; set; } = "";
        public int RunningStatGroupLevel { get; set; }
        public bool VisibleWhenCollapsed { get; set; } = true;
        /// <summary>Computes StatFunction over the grid's rows for each summary cell.</summary>
        public void Refresh(IEnumerable<DataRow> rows)
        {
            foreach (var c in Cells.OfType<SummaryCell>())
            {
                var vals = rows.Select(r => r.Cells[c.StatFieldName]?.Value).Where(v => v != null && v != DBNull.Value).ToList();
                Func<IEnumerable<decimal>> nums = () => vals.Select(v => Convert.ToDecimal(v));
                object res = null;
                switch (c.StatFunction)
                {
                    case StatFunction.Count: res = vals.Count; break;
                    case StatFunction.Sum: res = nums().Sum(); break;
                    case StatFunction.Average: res = vals.Count == 0 ? 0m : nums().Average(); break;
                    case StatFunction.Minimum: res = vals.Count == 0 ? (object)null : nums().Min(); break;
                    case StatFunction.Maximum: res = vals.Count == 0 ? (object)null : nums().Max(); break;
                }
                c.SetValueSilently(res);
            }
        }
    }

    public class Group : GridElement
    {
        public string GroupBy { get; set; } = "";
        public bool Collapsed { get; set; }
        public string Title { get; set; } = "";
        public List<Row> HeaderRows { get; } = new List<Row>();
        public List<Row> FooterRows { get; } = new List<Row>();
    }

    public class ColumnList : List<Column>
    {
        private readonly GridControl _grid;
        internal ColumnList(GridControl grid) { _grid = grid; }
        public Column this[string fieldName] => this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public new void Add(Column c) { c.GridControl = _grid; base.Add(c); }
    }
    public class DataRowList : List<DataRow>
    {
        private readonly GridControl _grid;
        internal DataRowList(GridControl grid) { _grid = grid; }
        /// <summary>Adds a row made from the template; with a bound DataView/DataTable a new source row is added too.</summary>
        public DataRow AddNew()
        {
            var r = _grid.DataRowTemplate.CloneTemplate(_grid);
            foreach (var col in _grid.Columns)
                if (r.Cells[col.FieldName] == null) { var c = new DataCell(); c.Initialize(col.FieldName); r.Cells.Add(c); }
            var list = _grid.SourceList;
            if (list is DataView dv) { _grid.OwnChanges++; try { r.SourceObject = dv.AddNew(); } finally { _grid.OwnChanges--; } }
            var e = new AddingDataRowEventArgs(r);
            _grid.OnAddingDataRow(e);
            Add(r);
            _grid.OnDataRowsChanged();
            return r;
        }
        public new bool Remove(DataRow r)
        {
            if (r == null || !base.Remove(r)) return false;
            _grid.OwnChanges++; try { (r.SourceObject as DataRowView)?.Delete(); } finally { _grid.OwnChanges--; }
            _grid.SelectedRows.Remove(r);
            _grid.OnDataRowsChanged();
            return true;
        }
    }
    /// <summary>The selected rows; enumerated as plain objects, as the grid's own collections are.</summary>
    public class RowSelection : IEnumerable
    {
        private readonly List<Row> _rows = new List<Row>();
        private readonly GridControl _grid;
        internal RowSelection(GridControl grid) { _grid = grid; }
        public int Count => _rows.Count;
        public Row this[int index] => _rows[index];
        public bool Contains(Row row) => _rows.Contains(row);
        public void Add(Row row) { if (row == null || _rows.Contains(row)) return; if (_grid.SelectionMode == SelectionMode.One) _rows.Clear(); _rows.Add(row); _grid.OnSelectedRowsChanged(); }
        public void Remove(Row row) { if (_rows.Remove(row)) _grid.OnSelectedRowsChanged(); }
        public void Clear() { if (_rows.Count == 0) return; _rows.Clear(); _grid.OnSelectedRowsChanged(); }
        internal void Reset() => _rows.Clear();
        public IEnumerator GetEnumerator() => _rows.ToArray().GetEnumerator();
    }

    /// <summary>
    /// This control adds no painting and no input handling, so it only keeps the model of columns,
    /// rows and cells; the Xceed grid draws its rows and edits them on screen.
    /// </summary>
    public class GridControl : Control, ISupportInitialize
    {
        public GridControl() { Columns = new ColumnList(this); DataRows = new DataRowList(this); _selected = new RowSelection(this); }
        public event AddingDataRowEventHandler AddingDataRow;
        public event EventHandler SelectedRowsChanged;
        public event EventHandler DataRowsChanged;
        public event EventHandler CurrentCellChanged;
        private object _dataSource; private string _dataMember = ""; private bool _initializing;
        private readonly RowSelection _selected;

        public ColumnList Columns { get; }
        public DataRowList DataRows { get; }
        public DataRow DataRowTemplate { get; set; } = new DataRow();
        public List<VisualGridElementStyle> DataRowTemplateStyles { get; } = new List<VisualGridElementStyle>();
        public List<Row> FixedHeaderRows { get; } = new List<Row>();
        public List<Row> FixedFooterRows { get; } = new List<Row>();
        public List<Row> HeaderRows { get; } = new List<Row>();
        public List<Row> FooterRows { get; } = new List<Row>();
        /// <summary>
        /// Only kept: Bind never groups rows and no group header or footer row is built, unlike
        /// Xceed, which groups the data rows by these templates.
        /// </summary>
        public List<Group> GroupTemplates { get; } = new List<Group>();
        public List<Column> SortedColumns { get; } = new List<Column>();
        public RowSelection SelectedRows => _selected;
        public Cell CurrentCell { get; set; }
        public Row CurrentRow { get; set; }
        public bool ReadOnly { get; set; }
        public SelectionMode SelectionMode { get; set; } = SelectionMode.MultiExtended;
        public bool SingleClickEdit { get; set; }
        public bool ShowFocusRectangle { get; set; }
        public StringTrimming Trimming { get; set; }
        public BorderStyle BorderStyle { get; set; }
        public string ValueMember { get; set; } = "";
        internal IList SourceList { get; private set; }

        public object DataSource { get => _dataSource; set { _dataSource = value; if (!_initializing) Bind(); } }
        public string DataMember { get => _dataMember; set { _dataMember = value ?? ""; if (!_initializing) Bind(); } }
        public void BeginInit() { _initializing = true; }
        public void EndInit() { _initializing = false; Bind(); }
        public void SetDataBinding(object dataSource, string dataMember) { _dataMember = dataMember ?? ""; DataSource = dataSource; }

        internal void OnAddingDataRow(AddingDataRowEventArgs e) => AddingDataRow?.Invoke(this, e);
        internal void OnDataRowsChanged() => DataRowsChanged?.Invoke(this, EventArgs.Empty);
        internal void OnSelectedRowsChanged() => SelectedRowsChanged?.Invoke(this, EventArgs.Empty);

        private IList ResolveList()
        {
            object src = _dataSource;
            if (src is BindingSource bs) return bs.List;
            if (src is DataSet ds) { var t = _dataMember != "" ? ds.Tables[_dataMember] : (ds.Tables.Count > 0 ? ds.Tables[0] : null); return t?.DefaultView; }
            if (src is DataTable dt) return dt.DefaultView;
            if (src is IListSource ls) return ls.GetList();
            return src as IList;
        }

        /// <summary>Rebuilds the data rows from the data source, one per source row, with a cell per column.</summary>
        public void Bind()
        {
            DataRows.Clear(); _selected.Reset(); CurrentCell = null; CurrentRow = null;
            SourceList = ResolveList();
            if (!ReferenceEquals(_watched, SourceList))
            {
                if (_watched != null) _watched.ListChanged -= OnSourceListChanged;
                _watched = SourceList as IBindingList;
                if (_watched != null) _watched.ListChanged += OnSourceListChanged;
            }
            if (SourceList == null) { OnDataRowsChanged(); return; }
            var props = SourceList is ITypedList tl ? tl.GetItemProperties(null) : (SourceList.Count > 0 ? TypeDescriptor.GetProperties(SourceList[0]) : null);
            // A field of the source that no column shows gets its column, as in a grid whose columns came from the designer.
            if (props != null)
                foreach (PropertyDescriptor p in props) if (Columns[p.Name] == null) Columns.Add(new DataBoundColumn(p.Name) { DataType = p.PropertyType });
            foreach (var item in SourceList)
            {
                var r = DataRowTemplate.CloneTemplate(this);
                r.SourceObject = item;
                foreach (var col in Columns)
                {
                    var cell = r.Cells[col.FieldName];
                    if (cell == null) { cell = new DataCell(); cell.Initialize(col.FieldName); r.Cells.Add(cell); }
                    var p = props?.Find(col.FieldName, true);
                    if (p != null) cell.SetValueSilently(p.GetValue(item));
                }
                AddingDataRow?.Invoke(this, new AddingDataRowEventArgs(r));
                DataRows.Add(r);
            }
            ApplySort();
            OnDataRowsChanged();
        }

        private IBindingList _watched;
        /// <summary>Above 0 while the grid itself writes to its source (a cell's value, a row added or removed).</summary>
        internal int OwnChanges;

        /// <summary>
        /// The grid follows its source as the bound grid does: rows added, deleted or reloaded there (a Fill after
        /// binding, a Clear) rebuild the data rows; a changed row shows its new values.
        /// </summary>
        private void OnSourceListChanged(object sender, ListChangedEventArgs e)
        {
            if (OwnChanges > 0 || _initializing || SourceList == null) return;
            object item = e.NewIndex >= 0 && e.NewIndex < SourceList.Count ? SourceList[e.NewIndex] : null;
            switch (e.ListChangedType)
            {
                case ListChangedType.ItemChanged:
                case ListChangedType.ItemMoved:
                    var row = item == null ? null : DataRows.FirstOrDefault(r => Equals(r.SourceObject, item));
                    if (row == null) return;
                    var props = SourceList is ITypedList tl ? tl.GetItemProperties(null) : TypeDescriptor.GetProperties(item);
                    foreach (var cell in row.Cells) { var p = props.Find(cell.FieldName, true); if (p != null) cell.SetValueSilently(p.GetValue(item)); }
                    return;
                case ListChangedType.ItemAdded:
                    if (item != null && DataRows.Any(r => Equals(r.SourceObject, item))) return;
                    Bind(); return;
                case ListChangedType.ItemDeleted:
                case ListChangedType.Reset:
                    Bind(); return;
            }
        }

        internal void ApplySort()
        {
            var keys = Columns.Where(c => c.SortDirection != SortDirection.None).ToList();
            if (keys.Count == 0 || DataRows.Count < 2) return;
            var rows = DataRows.ToList();
            IOrderedEnumerable<DataRow> o = null;
            foreach (var k in keys)
            {
                Func<DataRow, object> f = r => { var v = r.Cells[k.FieldName]?.Value; return v == DBNull.Value ? null : v; };
                var cmp = Comparer<object>.Create((a, b) => a == null ? (b == null ? 0 : -1) : b == null ? 1 : a is IComparable ca && a.GetType() == b.GetType() ? ca.CompareTo(b) : string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture));
                o = o == null ? (k.SortDirection == SortDirection.Ascending ? rows.OrderBy(f, cmp) : rows.OrderByDescending(f, cmp))
                              : (k.SortDirection == SortDirection.Ascending ? o.ThenBy(f, cmp) : o.ThenByDescending(f, cmp));
            }
            rows = o.ToList(); DataRows.Clear(); DataRows.AddRange(rows);
        }

        /// <summary>Index of the first data row in view.</summary>
        public int FirstVisibleRowIndex { get; private set; }
        /// <summary>Moves the rows in view; Bottom brings the last row into view.</summary>
        public void Scroll(ScrollDirection direction)
        {
            int last = Math.Max(0, DataRows.Count - 1), i = FirstVisibleRowIndex;
            switch (direction)
            {
                case ScrollDirection.Up: i--; break;
                case ScrollDirection.Down: i++; break;
                // A page is a fixed 10 rows here, not the rows that fit in the view as in Xceed.
                case ScrollDirection.PageUp: i -= 10; break;
                case ScrollDirection.PageDown: i += 10; break;
                case ScrollDirection.Top: i = 0; break;
                case ScrollDirection.Bottom: i = last; break;
            }
            FirstVisibleRowIndex = Math.Max(0, Math.Min(last, i));
        }

        /// <summary>The data rows in their displayed order.</summary>
        public IList<DataRow> GetSortedDataRows(bool recursive) => DataRows.ToList();
    }

    /// <summary>
    /// No page is drawn, so printing gives a blank page instead of the grid as Xceed prints it.
    /// </summary>
    public class GridPrintDocument : System.Drawing.Printing.PrintDocument
    {
        public GridPrintDocument(GridControl grid) { GridControl = grid; }
        public GridControl GridControl { get; }
        public string Title { get; set; }
    }
}

namespace Xceed.Grid.Editors
{
    public class CellEditorEventArgs : EventArgs
    {
        public CellEditorEventArgs(Xceed.Grid.Cell cell, Control control) { Cell = cell; Control = control; }
        public Xceed.Grid.Cell Cell { get; }
        public Control Control { get; }
    }
    public delegate void CellEditorEventHandler(object sender, CellEditorEventArgs e);

    public class CellEditorManager
    {
        public CellEditorManager() { }
        /// <summary>
        /// propertyName, inPlace and handleActivationClick are ignored; Activate only hands the
        /// cell the template control and never shows it over the cell, unlike Xceed's editors.
        /// </summary>
        public CellEditorManager(Control templateControl, string propertyName, bool inPlace, bool handleActivationClick) { TemplateControl = templateControl; }
        public Control TemplateControl { get; protected set; }
        public event CellEditorEventHandler ActivatingControl;
        public event CellEditorEventHandler DeactivatingControl;
        public void Activate(Xceed.Grid.Cell cell) { cell.CellEditorControl = TemplateControl; cell.IsBeingEdited = true; ActivatingControl?.Invoke(this, new CellEditorEventArgs(cell, TemplateControl)); }
        public void Deactivate(Xceed.Grid.Cell cell) { DeactivatingControl?.Invoke(this, new CellEditorEventArgs(cell, TemplateControl)); cell.CellEditorControl = null; cell.IsBeingEdited = false; }
    }
    public class TextEditor : CellEditorManager
    {
        public TextEditor() { base.TemplateControl = new TextBox(); }
        public new TextBox TemplateControl => (TextBox)base.TemplateControl;
    }
    public class ComboBoxEditor : CellEditorManager
    {
        public ComboBoxEditor() { base.TemplateControl = new Xceed.Editors.WinComboBox(); }
        public new Xceed.Editors.WinComboBox TemplateControl => (Xceed.Editors.WinComboBox)base.TemplateControl;
        public object DataSource { get => TemplateControl.DataSource; set => TemplateControl.DataSource = value; }
        public string DataMember { get; set; } = "";
        public string ValueMember { get => TemplateControl.ValueMember; set => TemplateControl.ValueMember = value; }
        public Xceed.Editors.ColumnInfoCollection Columns => TemplateControl.Columns;
        public IList Items => TemplateControl.Items;
    }
    public class GridComboBox : ComboBox { }
    public class GridTextBox : TextBox { }
    public class GridDateTimePicker : DateTimePicker { }
    public class ControlViewer : Xceed.Grid.Viewers.CellViewerManager { public ControlViewer(Control control, string propertyName) { Control = control; } public Control Control { get; } }
}

namespace Xceed.Grid.Viewers
{
    /// <summary>
    /// Viewers only store a format; GetDisplayText uses the cell's FormatSpecifier and never
    /// consults a viewer, unlike Xceed, whose viewers format the shown text.
    /// </summary>
    public class CellViewerManager { }
    public class DateViewer : CellViewerManager { public DateViewer() { } public DateViewer(string format) { Format = format; } public string Format { get; set; } }
    public class NumericViewer : CellViewerManager { public NumericViewer() { } public string Format { get; set; } }
}

namespace Xceed.Grid.Reporting
{
    /// <summary>The report dialog of a grid: a plain form that names the grid it reports.</summary>
    public class GenerateReportForm : Form
    {
        /// <summary>
        /// reportStyleSheet is ignored and the form has no controls, unlike Xceed's dialog, which
        /// lets the user build a report of the grid.
        /// </summary>
        public GenerateReportForm(GridControl grid, object reportStyleSheet) { GridControl = grid; Text = "Generate report"; }
        public GridControl GridControl { get; }
    }
}
