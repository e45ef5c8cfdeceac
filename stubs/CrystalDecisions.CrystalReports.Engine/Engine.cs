// Stand-in for the Crystal Reports runtime (CrystalDecisions.CrystalReports.Engine): not the real library.
// The .rpt format and the renderer cannot be had, so a loaded report holds only what the program gives
// it: file name, selection formula, parameter fields and their values, table logons, subreports.
// Export writes a plain text summary of those to the chosen file; printing sends nothing to a printer.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Text;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class LoadSaveReportException : Exception
    {
        public LoadSaveReportException(string message) : base(message) { }
    }

    public class FieldDefinition
    {
        public string Name { get; set; } = "";
        public string FormulaName => "{" + Name + "}";
    }

    public class ParameterFieldDefinition : FieldDefinition
    {
        public string ParameterFieldName { get => Name; set => Name = value; }
        public string PromptText { get; set; }
        public ParameterValues CurrentValues { get; } = new ParameterValues();
        public ParameterValues DefaultValues { get; } = new ParameterValues();
        public bool HasCurrentValue => CurrentValues.Count > 0;
        public bool EnableAllowEditingDefaultValue { get; set; } = true;
        public bool EnableAllowMultipleValue { get; set; }
        public bool IsLinked { get; set; }
        public DiscreteOrRangeKind DiscreteOrRangeKind { get; set; }
        public ParameterValueKind ParameterValueKind { get; set; } = ParameterValueKind.StringParameter;
        public ParameterType ParameterType { get; set; }
        public ParameterFieldUsage2 ParameterFieldUsage2 { get; set; } = ParameterFieldUsage2.InUse;

        public void ApplyCurrentValues(ParameterValues values)
        {
            if (values == null) return;
            CurrentValues.Clear();
            foreach (ParameterValue v in values) CurrentValues.Add(v);
        }

        public void ApplyDefaultValues(ParameterValues values)
        {
            if (values == null) return;
            DefaultValues.Clear();
            foreach (ParameterValue v in values) DefaultValues.Add(v);
        }
    }

    public class ParameterFieldDefinitions : IEnumerable
    {
        internal readonly List<ParameterFieldDefinition> Items = new List<ParameterFieldDefinition>();
        public int Count => Items.Count;
        public ParameterFieldDefinition this[int index] => Items[index];
        public ParameterFieldDefinition this[string name] =>
            Items.FirstOrDefault(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
            ?? throw new ArgumentException("Invalid field name: " + name);
        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
        public string RecordSelectionFormula { get; set; } = "";
    }

    public class Table
    {
        private TableLogOnInfo mobj_LogOnInfo = new TableLogOnInfo();
        public string Name { get; set; } = "";
        public string Location { get; set; } = "";
        public List<FieldDefinition> Fields { get; } = new List<FieldDefinition>();
        public TableLogOnInfo LogOnInfo => mobj_LogOnInfo;
        public void ApplyLogOnInfo(TableLogOnInfo logOnInfo) => mobj_LogOnInfo = logOnInfo ?? new TableLogOnInfo();
    }

    public class Tables : IEnumerable
    {
        internal readonly List<Table> Items = new List<Table>();
        public int Count => Items.Count;
        public Table this[int index] => Items[index];
        public Table this[string name] => Items.FirstOrDefault(t => string.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase));
        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    public class Database
    {
        public Tables Tables { get; } = new Tables();
    }

    public class ReportObject
    {
        public string Name { get; set; } = "";
        public virtual ReportObjectKind Kind => ReportObjectKind.FieldObject;
    }

    public class SubreportObject : ReportObject
    {
        public string SubreportName { get; set; } = "";
        public override ReportObjectKind Kind => ReportObjectKind.SubreportObject;
    }

    public class Section
    {
        public string Name { get; set; } = "";
        public List<ReportObject> ReportObjects { get; } = new List<ReportObject>();
    }

    public class ReportDefinition
    {
        public List<Section> Sections { get; } = new List<Section>();
    }

    public class Subreports : IEnumerable
    {
        internal readonly List<ReportDocument> Items = new List<ReportDocument>();
        public int Count => Items.Count;
        public ReportDocument this[int index] => Items[index];
        public ReportDocument this[string name] => Items.FirstOrDefault(r => r.Name == name);
        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    /// <summary>The report's printer and page settings.</summary>
    public class PrintOptions
    {
        private PrinterSettings mobj_Printer = new PrinterSettings();
        private PageSettings mobj_Page = new PageSettings();

        public void CopyTo(PrinterSettings printer, PageSettings page)
        {
            if (printer != null)
            {
                printer.PrinterName = mobj_Printer.PrinterName;
                printer.Copies = mobj_Printer.Copies;
            }
            if (page != null)
            {
                page.Landscape = mobj_Page.Landscape;
                page.Margins = (Margins)mobj_Page.Margins.Clone();
            }
        }

        public void CopyFrom(PrinterSettings printer, PageSettings page)
        {
            if (printer != null) mobj_Printer = (PrinterSettings)printer.Clone();
            if (page != null) mobj_Page = (PageSettings)page.Clone();
        }

        public string PrinterName => mobj_Printer.PrinterName;
    }

    /// <summary>The report's summary information (document properties).</summary>
    public class SummaryInfo
    {
        public string ReportAuthor { get; set; } = "";
        public string ReportComments { get; set; } = "";
        public string ReportSubject { get; set; } = "";
        public string ReportTitle { get; set; } = "";
        public string KeywordsInReport { get; set; } = "";
    }

    public class ReportDocument : IDisposable
    {
        public ReportDocument() { }

        public string FileName { get; private set; } = "";
        public string Name { get; set; } = "";
        public bool IsSubreport { get; private set; }
        public bool IsLoaded { get; private set; }
        public DataDefinition DataDefinition { get; } = new DataDefinition();
        public Database Database { get; } = new Database();
        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();
        public Subreports Subreports { get; } = new Subreports();
        public PrintOptions PrintOptions { get; } = new PrintOptions();
        public SummaryInfo SummaryInfo { get; } = new SummaryInfo();

        public string RecordSelectionFormula
        {
            get => DataDefinition.RecordSelectionFormula;
            set => DataDefinition.RecordSelectionFormula = value ?? "";
        }

        /// <summary>The parameter fields with their current values, as the Shared type.</summary>
        public ParameterFields ParameterFields
        {
            get
            {
                var fields = new ParameterFields();
                foreach (ParameterFieldDefinition d in DataDefinition.ParameterFields)
                    fields.Add(new ParameterField { Name = d.Name, ReportName = IsSubreport ? Name : "", CurrentValues = d.CurrentValues, DefaultValues = d.DefaultValues });
                return fields;
            }
        }

        public void Load(string filename) => Load(filename, OpenReportMethod.OpenReportByDefault);

        public void Load(string filename, OpenReportMethod openMethod)
        {
            if (string.IsNullOrEmpty(filename) || !File.Exists(filename))
                throw new LoadSaveReportException("Load report failed: " + filename);
            FileName = filename;
            Name = Path.GetFileNameWithoutExtension(filename);
            // Only the path and the name without extension are recorded here; the file's contents
            // are never read, so parameter fields, tables, sections and subreports stay empty
            // unless the program fills them. Crystal Reports, by contrast, reads all of these from
            // the .rpt file.
            IsLoaded = true;
        }

        public ReportDocument OpenSubreport(string subreportName)
        {
            var sub = Subreports[subreportName];
            if (sub == null) throw new ArgumentException("Invalid subreport name: " + subreportName);
            sub.IsSubreport = true;
            return sub;
        }

        public void SetParameterValue(string name, object value)
        {
            var values = new ParameterValues();
            if (value is IEnumerable seq && !(value is string)) values.AddRange(seq.Cast<object>().ToArray());
            else values.AddValue(value);
            DataDefinition.ParameterFields[name].ApplyCurrentValues(values);
        }

        /// <summary>
        /// Does nothing in this stub, whereas Crystal Reports fetches the report's data again when
        /// it is refreshed.
        /// </summary>
        public void Refresh() { }

        /// <summary>Writes the report's summary to the options' disk file.</summary>
        public void Export(ExportOptions options)
        {
            var dest = options?.ExportDestinationOptions as DiskFileDestinationOptions;
            if (dest == null || string.IsNullOrEmpty(dest.DiskFileName))
                throw new ArgumentException("Export needs a disk file destination.");
            // The format options on ExportOptions, such as a CSV delimiter, are ignored here, and
            // any destination other than a disk file is refused. Crystal Reports applies those
            // options when it renders the export and also accepts its other destination types.
            ExportToDisk(options.ExportFormatType, dest.DiskFileName);
        }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            using (var s = File.Create(fileName))
            using (var st = ExportToStream(formatType)) st.CopyTo(s);
        }

        public Stream ExportToStream(ExportFormatType formatType)
        {
            if (!IsLoaded) throw new LoadSaveReportException("The report is not loaded.");
            var sb = new StringBuilder();
            sb.AppendLine("Report: " + Name);
            sb.AppendLine("File: " + FileName);
            sb.AppendLine("Format: " + formatType);
            if (SummaryInfo.ReportTitle != "") sb.AppendLine("Title: " + SummaryInfo.ReportTitle);
            if (RecordSelectionFormula.Trim() != "") sb.AppendLine("Selection: " + RecordSelectionFormula);
            foreach (ParameterFieldDefinition p in DataDefinition.ParameterFields)
                sb.AppendLine(p.Name + " = " + string.Join(", ", p.CurrentValues.Cast<ParameterValue>().Select(v => v.ToString())));
            return new MemoryStream(Encoding.UTF8.GetBytes(sb.ToString()));
        }

        /// <summary>No printer is driven here; the settings are kept on PrintOptions.</summary>
        public void PrintToPrinter(PrinterSettings printerSettings, PageSettings pageSettings, bool reformatReportPageSettings)
        {
            if (!IsLoaded) throw new LoadSaveReportException("The report is not loaded.");
            // reformatReportPageSettings is ignored in this stub, while Crystal Reports uses it to
            // decide whether the report is laid out again for the given page settings.
            PrintOptions.CopyFrom(printerSettings, pageSettings);
        }

        /// <summary>
        /// Saves the loaded report under filename: the loaded file is copied there (nothing to do when it is the
        /// same file). The .rpt format cannot be written here, so SummaryInfo stays on this document only.
        /// </summary>
        public void SaveAs(string filename, bool useReportDirectoryFormat)
        {
            if (!IsLoaded) throw new LoadSaveReportException("The report is not loaded.");
            if (string.IsNullOrEmpty(filename)) throw new LoadSaveReportException("Save report failed: no file name.");
            if (!string.Equals(Path.GetFullPath(filename), Path.GetFullPath(FileName), StringComparison.OrdinalIgnoreCase))
                File.Copy(FileName, filename, true);
            FileName = filename;
        }

        /// <summary>
        /// Here Close only marks the report as unloaded and releases nothing, unlike Crystal
        /// Reports, which frees the loaded report's resources.
        /// </summary>
        public void Close() { IsLoaded = false; }

        public void Dispose() => Close();
    }
}
