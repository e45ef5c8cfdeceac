// Stand-in for Excel's automation object model (Microsoft.Office.Interop.Excel): an in-memory workbook with only the
// members that 020's CreateExcelTemplate calls (Workbooks.Add, Worksheets by name/Add/Delete, Range(..).Value /
// NumberFormat / EntireColumn / EntireRow / AutoFit, Visible, UserControl). Nothing is drawn; cells keep what is set.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Excel
{
    [ProgId("Excel.Application")]
    public class ApplicationClass
    {
        public ApplicationClass() { Workbooks = new Workbooks(); }
        public Workbooks Workbooks { get; private set; }
        public bool Visible { get; set; }
        public bool UserControl { get; set; }
    }

    public class Workbooks : IEnumerable
    {
        private readonly List<Workbook> _books = new List<Workbook>();
        // A new workbook starts with one sheet, "Sheet1", as Excel's default workbook does.
        public Workbook Add() { var wb = new Workbook(); _books.Add(wb); return wb; }
        public int Count { get { return _books.Count; } }
        public IEnumerator GetEnumerator() { return _books.GetEnumerator(); }
    }

    public class Workbook
    {
        public Workbook() { Worksheets = new Sheets(); Worksheets.AddNamed("Sheet1"); }
        public Sheets Worksheets { get; private set; }
    }

    public class Sheets : IEnumerable
    {
        private readonly List<Worksheet> _sheets = new List<Worksheet>();
        internal Worksheet AddNamed(string name) { var ws = new Worksheet(this, name); _sheets.Add(ws); return ws; }
        // Added sheets are named Sheet2, Sheet3, ... after the highest number in use, and go first, as in Excel.
        public Worksheet Add()
        {
            int n = 1;
            while (_sheets.Any(s => string.Equals(s.Name, "Sheet" + n, StringComparison.OrdinalIgnoreCase))) n++;
            var ws = new Worksheet(this, "Sheet" + n);
            _sheets.Insert(0, ws);
            return ws;
        }
        public Worksheet this[object index]
        {
            get
            {
                if (index is string)
                {
                    var ws = _sheets.FirstOrDefault(s => string.Equals(s.Name, (string)index, StringComparison.OrdinalIgnoreCase));
                    if (ws == null) throw new COMException("Subscript out of range: no sheet named " + index);
                    return ws;
                }
                return _sheets[Convert.ToInt32(index) - 1];
            }
        }
        public int Count { get { return _sheets.Count; } }
        internal void Remove(Worksheet ws) { _sheets.Remove(ws); }
        public IEnumerator GetEnumerator() { return _sheets.ToList().GetEnumerator(); }
    }

    public class Worksheet
    {
        private readonly Sheets _owner;
        internal readonly Dictionary<string, Range> Cells = new Dictionary<string, Range>(StringComparer.OrdinalIgnoreCase);
        internal Worksheet(Sheets owner, string name) { _owner = owner; Name = name; }
        public string Name { get; set; }
        public void Delete() { _owner.Remove(this); }
        public Range Range(object cell1) { return Range(cell1, null); }
        public Range Range(object cell1, object cell2)
        {
            // Each distinct address string keys its own Range, so a value set through A1:B2 is not
            // seen through A1, and A1 and $A$1 are separate; in Excel all of these reach the same
            // cells.
            string key = Convert.ToString(cell1) + (cell2 == null ? "" : ":" + Convert.ToString(cell2));
            Range r;
            if (!Cells.TryGetValue(key, out r)) { r = new Range(this, key); Cells[key] = r; }
            return r;
        }
        public Range get_Range(object cell1, object cell2 = null) { return Range(cell1, cell2); }
    }

    public class Range
    {
        internal Range(Worksheet sheet, string address) { Worksheet = sheet; Address = address; }
        public Worksheet Worksheet { get; private set; }
        public string Address { get; private set; }
        public object Value { get; set; }
        public object NumberFormat { get; set; }
        /// <summary>
        /// EntireColumn and EntireRow return this same range, and AutoFit changes nothing, where
        /// Excel returns the whole column or row and resizes it to fit.
        /// </summary>
        public Range EntireColumn { get { return this; } }
        public Range EntireRow { get { return this; } }
        public object AutoFit() { return true; }
    }
}
