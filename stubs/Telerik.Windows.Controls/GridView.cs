// Stand-in for Telerik UI for WPF's RadGridView (Telerik.Windows.Controls.GridView): not the real library.
// The grid shows its items as a plain list (a ListBox), keeps its columns, sort and filter descriptors,
// and exports the bound column values as CSV or ExcelML (XML spreadsheet).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;
using Telerik.Windows.Controls.GridView;
using Telerik.Windows.Data;

namespace Telerik.Windows.Controls
{
    public enum SortingState { Ascending = 0, Descending = 1, None = 2 }
    public enum ExportFormat { ExcelML, Html, Csv, Text }
    public enum GridViewSelectionUnit { FullRow, Cell, Mixed }
    public enum GridViewLengthUnitType { Auto, Pixel, SizeToCells, SizeToHeader, Star }

    /// <summary>Column width: a pixel value, a star share, or Auto.</summary>
    [TypeConverter(typeof(GridViewLengthConverter))]
    public struct GridViewLength
    {
        public GridViewLength(double value) : this(value, GridViewLengthUnitType.Pixel) { }
        public GridViewLength(double value, GridViewLengthUnitType unitType)
        {
            Value = value; UnitType = unitType; DisplayValue = unitType == GridViewLengthUnitType.Pixel ? value : 0.0;
        }
        public double Value { get; }
        public GridViewLengthUnitType UnitType { get; }
        public double DisplayValue { get; internal set; }
        public static GridViewLength Auto => new GridViewLength(1.0, GridViewLengthUnitType.Auto);
        public override string ToString() =>
            UnitType == GridViewLengthUnitType.Pixel ? Value.ToString(CultureInfo.InvariantCulture)
            : UnitType == GridViewLengthUnitType.Star ? (Value == 1.0 ? "*" : Value.ToString(CultureInfo.InvariantCulture) + "*")
            : UnitType.ToString();
    }

    public class GridViewLengthConverter : TypeConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType) =>
            sourceType == typeof(string) || sourceType == typeof(double) || sourceType == typeof(int) || base.CanConvertFrom(context, sourceType);

        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
        {
            if (value is double d) return new GridViewLength(d);
            if (value is int i) return new GridViewLength(i);
            var s = (value as string ?? "").Trim();
            if (s.Equals("Auto", StringComparison.OrdinalIgnoreCase)) return GridViewLength.Auto;
            if (Enum.TryParse(s, true, out GridViewLengthUnitType u) && u != GridViewLengthUnitType.Pixel && u != GridViewLengthUnitType.Star)
                return new GridViewLength(1.0, u);
            if (s.EndsWith("*"))
            {
                var n = s.Substring(0, s.Length - 1);
                return new GridViewLength(n == "" ? 1.0 : double.Parse(n, CultureInfo.InvariantCulture), GridViewLengthUnitType.Star);
            }
            return new GridViewLength(double.Parse(s, CultureInfo.InvariantCulture));
        }
    }

    /// <summary>Base of the grid's columns (a content element, as the real one).</summary>
    public class GridViewColumn : FrameworkContentElement
    {
        public static readonly DependencyProperty HeaderProperty = DependencyProperty.Register(nameof(Header), typeof(object), typeof(GridViewColumn));
        public static readonly DependencyProperty WidthProperty = DependencyProperty.Register(nameof(Width), typeof(GridViewLength), typeof(GridViewColumn), new PropertyMetadata(GridViewLength.Auto));
        public static readonly DependencyProperty IsVisibleProperty = DependencyProperty.Register(nameof(IsVisible), typeof(bool), typeof(GridViewColumn), new PropertyMetadata(true));
        public static readonly DependencyProperty DisplayIndexProperty = DependencyProperty.Register(nameof(DisplayIndex), typeof(int), typeof(GridViewColumn), new PropertyMetadata(-1));
        public static readonly DependencyProperty SortingStateProperty = DependencyProperty.Register(nameof(SortingState), typeof(SortingState), typeof(GridViewColumn), new PropertyMetadata(SortingState.None));
        public static readonly DependencyProperty CellTemplateProperty = DependencyProperty.Register(nameof(CellTemplate), typeof(DataTemplate), typeof(GridViewColumn));
        public static readonly DependencyProperty CellTemplateSelectorProperty = DependencyProperty.Register(nameof(CellTemplateSelector), typeof(DataTemplateSelector), typeof(GridViewColumn));
        public static readonly DependencyProperty CellStyleProperty = DependencyProperty.Register(nameof(CellStyle), typeof(Style), typeof(GridViewColumn));
        public static readonly DependencyProperty HeaderTextAlignmentProperty = DependencyProperty.Register(nameof(HeaderTextAlignment), typeof(TextAlignment), typeof(GridViewColumn));
        public static readonly DependencyProperty BorderBrushProperty = DependencyProperty.Register(nameof(BorderBrush), typeof(Brush), typeof(GridViewColumn));
        public static readonly DependencyProperty BorderThicknessProperty = DependencyProperty.Register(nameof(BorderThickness), typeof(Thickness), typeof(GridViewColumn));
        public static readonly DependencyProperty HorizontalContentAlignmentProperty = DependencyProperty.Register(nameof(HorizontalContentAlignment), typeof(HorizontalAlignment), typeof(GridViewColumn));

        public object Header { get => GetValue(HeaderProperty); set => SetValue(HeaderProperty, value); }
        public GridViewLength Width { get => (GridViewLength)GetValue(WidthProperty); set => SetValue(WidthProperty, value); }
        /// <summary>The stand-in draws no columns, so the actual width is the pixel width set.</summary>
        public double ActualWidth => Width.DisplayValue;
        public bool IsVisible { get => (bool)GetValue(IsVisibleProperty); set => SetValue(IsVisibleProperty, value); }
        public int DisplayIndex { get => (int)GetValue(DisplayIndexProperty); set => SetValue(DisplayIndexProperty, value); }
        public SortingState SortingState { get => (SortingState)GetValue(SortingStateProperty); set => SetValue(SortingStateProperty, value); }
        public DataTemplate CellTemplate { get => (DataTemplate)GetValue(CellTemplateProperty); set => SetValue(CellTemplateProperty, value); }
        public DataTemplateSelector CellTemplateSelector { get => (DataTemplateSelector)GetValue(CellTemplateSelectorProperty); set => SetValue(CellTemplateSelectorProperty, value); }
        public Style CellStyle { get => (Style)GetValue(CellStyleProperty); set => SetValue(CellStyleProperty, value); }
        public TextAlignment HeaderTextAlignment { get => (TextAlignment)GetValue(HeaderTextAlignmentProperty); set => SetValue(HeaderTextAlignmentProperty, value); }
        public Brush BorderBrush { get => (Brush)GetValue(BorderBrushProperty); set => SetValue(BorderBrushProperty, value); }
        public Thickness BorderThickness { get => (Thickness)GetValue(BorderThicknessProperty); set => SetValue(BorderThicknessProperty, value); }
        public HorizontalAlignment HorizontalContentAlignment { get => (HorizontalAlignment)GetValue(HorizontalContentAlignmentProperty); set => SetValue(HorizontalContentAlignmentProperty, value); }
        public string UniqueName { get; set; }
        public string Id { get; set; }
        public string SortingMode { get; set; }
        public string DragMemberPath { get; set; }
    }

    /// <summary>A column bound to a member of each row's item through DataMemberBinding.</summary>
    public class GridViewBoundColumnBase : GridViewColumn
    {
        public Binding DataMemberBinding { get; set; }
        public string DataFormatString { get; set; }
        public bool IsReadOnly { get; set; }
        public DataTemplate GroupMemberTemplate { get; set; }
        public DataTemplateSelector GroupMemberTemplateSelector { get; set; }
        public AggregateFunctionCollection AggregateFunctions { get; } = new AggregateFunctionCollection();

        /// <summary>Reads the bound member (a dotted property path or a DataRowView column) of an item.</summary>
        public virtual object GetValueForItem(object item)
        {
            var path = DataMemberBinding?.Path?.Path;
            if (string.IsNullOrEmpty(path) || path == ".") return item;
            object cur = item;
            foreach (var part in path.Split('.'))
            {
                if (cur == null) return null;
                var pd = TypeDescriptor.GetProperties(cur).Find(part.Trim('[', ']'), true);
                cur = pd?.GetValue(cur);
            }
            return cur;
        }
    }

    public class GridViewDataColumn : GridViewBoundColumnBase { }

    public class GridViewCheckBoxColumn : GridViewBoundColumnBase { }

    public class GridViewComboBoxColumn : GridViewBoundColumnBase
    {
        public IEnumerable ItemsSource { get; set; }
        public string SelectedValueMemberPath { get; set; }
        public string DisplayMemberPath { get; set; }
    }

    public class GridViewColumnCollection : ObservableCollection<GridViewColumn> { }

    public class GridViewExportOptions
    {
        public ExportFormat Format { get; set; } = ExportFormat.ExcelML;
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowColumnFooters { get; set; }
        public bool ShowGroupFooters { get; set; }
        public Encoding Encoding { get; set; } = Encoding.UTF8;
    }

    public enum ExportElement { Table, HeaderRow, HeaderCell, Row, Cell }

    public class GridViewElementExportingEventArgs : EventArgs
    {
        public GridViewElementExportingEventArgs(ExportElement element, object context, object value, ExportFormat format)
        { Element = element; Context = context; Value = value; Format = format; }
        public ExportElement Element { get; }
        public object Context { get; }
        public ExportFormat Format { get; }
        public object Value { get; set; }
        public bool Cancel { get; set; }
    }

    public class SelectionChangeEventArgs : EventArgs
    {
        public SelectionChangeEventArgs(IList<object> added, IList<object> removed) { AddedItems = added; RemovedItems = removed; }
        public IList<object> AddedItems { get; }
        public IList<object> RemovedItems { get; }
    }

    /// <summary>
    /// Stand-in grid: a ListBox of the items (ItemTemplate or ToString), with the columns, descriptors,
    /// selection and export of the real grid's interface.
    /// </summary>
    public class RadGridView : ListBox
    {
        private GridViewCell mobj_CurrentCell;

        static RadGridView()
        {
            // A theme key (ThemeResourceKey) names a Telerik theme style that the stand-in has not,
            // so the grid keeps the plain ListBox look.
            DefaultStyleKeyProperty.OverrideMetadata(typeof(RadGridView), new FrameworkPropertyMetadata(typeof(ListBox), null,
                (d, v) => v is ThemeResourceKey ? typeof(ListBox) : v));
        }

        public RadGridView()
        {
            SelectionMode = SelectionMode.Extended;
            SortDescriptors.CollectionChanged += (s, e) => ApplyDescriptors();
            FilterDescriptors.CollectionChanged += (s, e) => ApplyDescriptors();
        }

        public GridViewColumnCollection Columns { get; } = new GridViewColumnCollection();
        public ObservableCollection<SortDescriptor> SortDescriptors { get; } = new ObservableCollection<SortDescriptor>();
        public ObservableCollection<FilterDescriptor> FilterDescriptors { get; } = new ObservableCollection<FilterDescriptor>();

        /// <summary>
        /// In this stub the flag is only stored and no columns are ever generated from the items'
        /// properties, unlike Telerik, where a true value (the default) makes the grid build a
        /// column for each public property of the bound items.
        /// </summary>
        public bool AutoGenerateColumns { get; set; } = true;
        public bool IsReadOnly { get; set; }
        /// <summary>
        /// ShowGroupPanel is stored but nothing is drawn, whereas Telerik's grid shows or hides the
        /// panel where columns are dragged to group by; grouping is not done at all in this stub.
        /// </summary>
        public bool ShowGroupPanel { get; set; } = true;
        public bool CanUserGroup { get; set; } = true;
        public bool IsFilteringAllowed { get; set; } = true;
        public bool IsBusyIndicatorShowing { get; set; }
        public bool AllowCustomersToEditInline { get; set; }
        public bool CanUserAddRows { get; set; }
        public bool CanUserDeleteRows { get; set; }
        public GridViewSelectionUnit SelectionUnit { get; set; }
        public Visibility RowIndicatorVisibility { get; set; }
        public DataTemplate NoDataTemplate { get; set; }
        public DataTemplate LoadIndicatorTemplate { get; set; }
        public double RowHeight { get; set; } = double.NaN;
        public string DataMember { get; set; }

        /// <summary>The cell of the selected item in the first visible bound column.</summary>
        public GridViewCell CurrentCell
        {
            get
            {
                // The current cell here is rebuilt from the selected item and the first visible
                // bound column, so it never points at another column, unlike Telerik, where the
                // current cell follows the cell the user moves to with keyboard or mouse.
                if (SelectedItem == null) return null;
                var col = Columns.OfType<GridViewBoundColumnBase>().FirstOrDefault(c => c.IsVisible);
                if (mobj_CurrentCell == null || mobj_CurrentCell.DataContext != SelectedItem || mobj_CurrentCell.Column != col)
                    mobj_CurrentCell = new GridViewCell(SelectedItem, col);
                return mobj_CurrentCell;
            }
        }

        public new event EventHandler<SelectionChangeEventArgs> SelectionChanged;
        public event EventHandler<GridViewElementExportingEventArgs> ElementExporting;
        public event EventHandler<RowLoadedEventArgs> RowLoaded;

        protected override void OnSelectionChanged(SelectionChangedEventArgs e)
        {
            base.OnSelectionChanged(e);
            SelectionChanged?.Invoke(this, new SelectionChangeEventArgs(e.AddedItems.Cast<object>().ToList(), e.RemovedItems.Cast<object>().ToList()));
        }

        public new void SelectAll()
        {
            if (SelectionMode != SelectionMode.Single) base.SelectAll();
        }

        protected override DependencyObject GetContainerForItemOverride() => new GridViewRow();
        protected override bool IsItemItsOwnContainerOverride(object item) => item is GridViewRow;

        protected override void PrepareContainerForItemOverride(DependencyObject element, object item)
        {
            base.PrepareContainerForItemOverride(element, item);
            if (!double.IsNaN(RowHeight) && element is FrameworkElement fe) fe.Height = RowHeight;
            // RowLoaded is raised only for data rows, when their container is prepared, while
            // Telerik also raises it for header, footer and new-item rows, so handlers that test
            // e.Row for a header row never see one here.
            RowLoaded?.Invoke(this, new RowLoadedEventArgs((GridViewRowItem)element, item));
        }

        private void ApplyDescriptors()
        {
            Items.SortDescriptions.Clear();
            foreach (var sd in SortDescriptors)
                Items.SortDescriptions.Add(new SortDescription(sd.Member, sd.SortDirection));
            var filters = FilterDescriptors.ToList();
            Items.Filter = filters.Count == 0 ? null : new Predicate<object>(item => filters.All(f => f.Matches(item)));
        }

        private List<GridViewBoundColumnBase> ExportColumns() =>
            Columns.OfType<GridViewBoundColumnBase>().Where(c => c.IsVisible)
                .OrderBy(c => c.DisplayIndex < 0 ? Columns.IndexOf(c) : c.DisplayIndex).ToList();

        private string ExportValue(ExportElement element, object context, object value, ExportFormat format)
        {
            var args = new GridViewElementExportingEventArgs(element, context, value, format);
            // The handler's Cancel flag is ignored and the element is always written, unlike
            // Telerik, where setting Cancel during ElementExporting leaves that element out of the
            // export.
            ElementExporting?.Invoke(this, args);
            return Convert.ToString(args.Value, CultureInfo.CurrentCulture) ?? "";
        }

        /// <summary>Writes the visible bound columns of the items shown to the stream.</summary>
        public void Export(Stream stream, GridViewExportOptions options)
        {
            var cols = ExportColumns();
            var rows = new List<List<string>>();
            // Only HeaderCell and Cell elements raise ElementExporting here, never Table,
            // HeaderRow or Row, and ShowColumnFooters and ShowGroupFooters are ignored, whereas
            // Telerik's export raises the event for those elements and can write footer rows.
            if (options.ShowColumnHeaders)
                rows.Add(cols.Select(c => ExportValue(ExportElement.HeaderCell, c, c.Header, options.Format)).ToList());
            // Items is the filtered and sorted view that ApplyDescriptors set up, so only the rows
            // that pass every FilterDescriptor are exported, in SortDescriptors order.
            foreach (var item in Items)
                rows.Add(cols.Select(c => ExportValue(ExportElement.Cell, c, c.GetValueForItem(item), options.Format)).ToList());

            string text;
            if (options.Format == ExportFormat.Csv)
                text = string.Join("\r\n", rows.Select(r => string.Join(",", r.Select(CsvField))));
            else if (options.Format == ExportFormat.Text)
                text = string.Join("\r\n", rows.Select(r => string.Join("\t", r)));
            else if (options.Format == ExportFormat.Html)
                text = "<table>" + string.Concat(rows.Select(r => "<tr>" + string.Concat(r.Select(v => "<td>" + System.Net.WebUtility.HtmlEncode(v) + "</td>")) + "</tr>")) + "</table>";
            else
                text = ExcelML(rows);
            var bytes = (options.Encoding ?? Encoding.UTF8).GetBytes(text);
            stream.Write(bytes, 0, bytes.Length);
            stream.Flush();
        }

        /// <summary>The grid as an ExcelML (XML spreadsheet) document.</summary>
        public string ToExcelML(bool includeHeaders)
        {
            using (var ms = new MemoryStream())
            {
                Export(ms, new GridViewExportOptions { Format = ExportFormat.ExcelML, ShowColumnHeaders = includeHeaders });
                return Encoding.UTF8.GetString(ms.ToArray());
            }
        }

        private static string CsvField(string v) =>
            v.IndexOfAny(new[] { ',', '"', '\r', '\n' }) >= 0 ? "\"" + v.Replace("\"", "\"\"") + "\"" : v;

        private static string ExcelML(List<List<string>> rows)
        {
            var sb = new StringBuilder();
            sb.Append("<?xml version=\"1.0\"?>\r\n<Workbook xmlns=\"urn:schemas-microsoft-com:office:spreadsheet\" xmlns:ss=\"urn:schemas-microsoft-com:office:spreadsheet\">\r\n<Worksheet ss:Name=\"Sheet1\"><Table>\r\n");
            foreach (var r in rows)
            {
                sb.Append("<Row>");
                foreach (var v in r)
                    sb.Append("<Cell><Data ss:Type=\"String\">").Append(System.Security.SecurityElement.Escape(v)).Append("</Data></Cell>");
                sb.Append("</Row>\r\n");
            }
            sb.Append("</Table></Worksheet>\r\n</Workbook>");
            return sb.ToString();
        }
    }
}

namespace Telerik.Windows.Controls.GridView
{
    public class GridViewRowItem : ListBoxItem { }

    public class GridViewRow : GridViewRowItem { }

    /// <summary>One cell: the bound value of an item in a column, shown as text.</summary>
    public class GridViewCell : ContentControl
    {
        public GridViewCell(object item, GridViewBoundColumnBase column)
        {
            DataContext = item;
            Column = column;
            Content = new TextBlock { Text = Convert.ToString(Value) };
        }
        public GridViewBoundColumnBase Column { get; }

        /// <summary>Reads and writes the bound member of the row's item.</summary>
        public object Value
        {
            get => Column == null ? DataContext : Column.GetValueForItem(DataContext);
            set
            {
                var path = Column?.DataMemberBinding?.Path?.Path;
                if (string.IsNullOrEmpty(path) || DataContext == null) return;
                object target = DataContext;
                var parts = path.Split('.');
                for (int i = 0; i < parts.Length - 1 && target != null; i++)
                    target = TypeDescriptor.GetProperties(target).Find(parts[i], true)?.GetValue(target);
                var pd = target == null ? null : TypeDescriptor.GetProperties(target).Find(parts[parts.Length - 1], true);
                if (pd == null || pd.IsReadOnly) return;
                object v = value;
                var t = Nullable.GetUnderlyingType(pd.PropertyType) ?? pd.PropertyType;
                if (v != null && !t.IsInstanceOfType(v)) v = pd.Converter.ConvertFrom(null, CultureInfo.CurrentCulture, v);
                pd.SetValue(target, v);
                ((TextBlock)Content).Text = Convert.ToString(Value);
            }
        }
    }

    public class RowLoadedEventArgs : EventArgs
    {
        public RowLoadedEventArgs(GridViewRowItem row, object dataElement) { Row = row; DataElement = dataElement; }
        public GridViewRowItem Row { get; }
        public object DataElement { get; }
    }
}

namespace Telerik.Windows.Data
{
    public class SortDescriptor
    {
        public string Member { get; set; }
        public ListSortDirection SortDirection { get; set; }
    }

    public enum FilterOperator
    {
        IsLessThan, IsLessThanOrEqualTo, IsEqualTo, IsNotEqualTo, IsGreaterThanOrEqualTo, IsGreaterThan,
        StartsWith, EndsWith, Contains, DoesNotContain, IsContainedIn, IsNotContainedIn, IsNull, IsNotNull, IsEmpty, IsNotEmpty
    }

    /// <summary>Keeps the items whose member compares to Value by Operator.</summary>
    public class FilterDescriptor
    {
        public string Member { get; set; }
        public FilterOperator Operator { get; set; }
        public object Value { get; set; }
        public bool IsCaseSensitive { get; set; } = true;

        public bool Matches(object item)
        {
            var pd = item == null || string.IsNullOrEmpty(Member) ? null : TypeDescriptor.GetProperties(item).Find(Member, true);
            object v = pd?.GetValue(item);
            var cmp = IsCaseSensitive ? StringComparison.CurrentCulture : StringComparison.CurrentCultureIgnoreCase;
            string a = Convert.ToString(v, CultureInfo.CurrentCulture) ?? "";
            string b = Convert.ToString(Value, CultureInfo.CurrentCulture) ?? "";
            int Compare()
            {
                if (v is IComparable c && Value != null)
                {
                    try { return c.CompareTo(Convert.ChangeType(Value, v.GetType(), CultureInfo.CurrentCulture)); } catch { }
                }
                return string.Compare(a, b, cmp);
            }
            switch (Operator)
            {
                case FilterOperator.IsEqualTo: return Compare() == 0;
                case FilterOperator.IsNotEqualTo: return Compare() != 0;
                case FilterOperator.IsLessThan: return Compare() < 0;
                case FilterOperator.IsLessThanOrEqualTo: return Compare() <= 0;
                case FilterOperator.IsGreaterThan: return Compare() > 0;
                case FilterOperator.IsGreaterThanOrEqualTo: return Compare() >= 0;
                case FilterOperator.StartsWith: return a.StartsWith(b, cmp);
                case FilterOperator.EndsWith: return a.EndsWith(b, cmp);
                case FilterOperator.Contains: return a.IndexOf(b, cmp) >= 0;
                case FilterOperator.DoesNotContain: return a.IndexOf(b, cmp) < 0;
                case FilterOperator.IsContainedIn: return b.IndexOf(a, cmp) >= 0;
                case FilterOperator.IsNotContainedIn: return b.IndexOf(a, cmp) < 0;
                case FilterOperator.IsNull: return v == null;
                case FilterOperator.IsNotNull: return v != null;
                case FilterOperator.IsEmpty: return a.Length == 0;
                case FilterOperator.IsNotEmpty: return a.Length != 0;
            }
            return true;
        }
    }

    public abstract class AggregateFunction
    {
        public string Caption { get; set; }
        public string ResultFormatString { get; set; }
    }

    /// <summary>Counts the items of a column's group.</summary>
    public class CountFunction : AggregateFunction
    {
        public int Calculate(IEnumerable items) => items?.Cast<object>().Count() ?? 0;
    }

    public class AggregateFunctionCollection : ObservableCollection<AggregateFunction> { }
}
