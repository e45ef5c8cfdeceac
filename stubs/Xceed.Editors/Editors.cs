// Stand-in for Xceed.Editors (outside library, not available): the editors on top of the WinForms controls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Xceed.Editors
{
    public static class Licenser { public static string LicenseKey { get; set; } }
    public enum EnhancedBorderStyle { None = 0, FixedSingle, Fixed3D, Raised, Sunken }
    public enum ColumnSortDirection { None = 0, Ascending, Descending }
    public enum ColumnWidthAdjustment { None = 0, FitFirstColumns, FitAllColumns }

    public struct Margins
    {
        public Margins(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
    }

    /// <summary>A column of a WinComboBox's drop-down list.</summary>
    public class ColumnInfo
    {
        public ColumnInfo(string name, Type dataType) : this(name, dataType, 75, -1, ColumnSortDirection.None, true) { }
        public ColumnInfo(string name, Type dataType, int width, int sortIndex, ColumnSortDirection sortDirection, bool visible)
        { Name = name; DataType = dataType; Width = width; SortIndex = sortIndex; SortDirection = sortDirection; Visible = visible; }
        public string Name { get; set; }
        public Type DataType { get; set; }
        public int Width { get; set; }
        public int SortIndex { get; set; }
        public ColumnSortDirection SortDirection { get; set; }
        public bool Visible { get; set; }
    }
    public class ColumnInfoCollection : List<ColumnInfo>
    {
        public ColumnInfo this[string name] => Find(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase));
    }

    /// <summary>The list part of a WinComboBox.</summary>
    public class WinComboBoxDropDown : ListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A combo box whose drop-down shows Columns of the rows of DataSource; its value is ValueMember of the selected row.</summary>
    public class WinComboBox : WinTextBoxBase
    {
        private readonly ComboBox _box = new ComboBox { Dock = DockStyle.Fill, DropDownStyle = ComboBoxStyle.DropDownList };
        public WinComboBox()
        {
            Controls.Add(_box);
            _box.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(this, e);
        }
        public event EventHandler SelectedIndexChanged;
        public ColumnInfoCollection Columns { get; } = new ColumnInfoCollection();
        /// <summary>
        /// DropDownControl and TextBoxArea are separate controls that are never added to this one,
        /// so nothing set on them shows; in Xceed they are the drop-down list and the text part the
        /// user sees.
        /// </summary>
        public WinComboBoxDropDown DropDownControl { get; } = new WinComboBoxDropDown();
        public Control TextBoxArea { get; } = new TextBox();
        public bool AllowFreeText { get => _box.DropDownStyle == ComboBoxStyle.DropDown; set => _box.DropDownStyle = value ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList; }
        /// <summary>
        /// Only stored; the inner ComboBox ignores it, whereas Xceed sizes the drop-down columns by
        /// it.
        /// </summary>
        public ColumnWidthAdjustment ColumnWidthAdjustment { get; set; }
        public int MaxDropDownItems { get => _box.MaxDropDownItems; set => _box.MaxDropDownItems = value; }
        public Margins TextPadding { get; set; }
        public object DataSource
        {
            get => _box.DataSource;
            // Only the first column counts here, as DisplayMember of the inner ComboBox, which
            // lists one value per row; Xceed's drop-down shows every visible column.
            set { _box.DataSource = value; if (Columns.Count > 0 && value != null) _box.DisplayMember = Columns[0].Name; }
        }
        public string DisplayMember { get => _box.DisplayMember; set => _box.DisplayMember = value; }
        public string ValueMember { get => _box.ValueMember; set => _box.ValueMember = value ?? ""; }
        public ComboBox.ObjectCollection Items => _box.Items;
        public int SelectedIndex { get => _box.SelectedIndex; set => _box.SelectedIndex = value; }
        public object SelectedItem { get => _box.SelectedItem; set => _box.SelectedItem = value; }
        public object SelectedValue { get => _box.SelectedValue; set => _box.SelectedValue = value; }
        public override string Text { get => _box.Text; set => _box.Text = value; }
    }

    public class WinCheckBox : CheckBox { }
    /// <summary>Base of the text-area editors.</summary>
    public class WinTextBoxBase : UserControl, ISupportInitialize
    {
        public new EnhancedBorderStyle BorderStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class WinTextBox : WinTextBoxBase
    {
        private readonly TextBox _box = new TextBox { Dock = DockStyle.Fill };
        public WinTextBox() { Controls.Add(_box); }
        public override string Text { get => _box.Text; set => _box.Text = value; }
    }
}
