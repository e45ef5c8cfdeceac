// Stand-in for the Crystal Reports runtime (CrystalDecisions.Shared): not the real library. It holds the
// parameter values, connection settings and export options the program hands to a report.
using System;
using System.Collections;
using System.Collections.Generic;

namespace CrystalDecisions.Shared
{
    public enum ParameterValueKind { NumberParameter, CurrencyParameter, BooleanParameter, DateParameter, StringParameter, DateTimeParameter, TimeParameter }
    public enum DiscreteOrRangeKind { DiscreteValue, RangeValue, DiscreteAndRangeValue }
    public enum ParameterType { ReportParameter, StoreProcedureParameter, QueryParameter, ConnectionParameter, MetaDataParameter }
    [Flags] public enum ParameterFieldUsage2 { NotInUse = 0, InUse = 1, IsLinked = 2, ShowOnPanel = 4, EditableOnPanel = 8, DataFetching = 16, UnknownUsage = 32, ReportDefined = 64 }
    public enum ReportObjectKind { FieldObject, TextObject, LineObject, BoxObject, SubreportObject, PictureObject, ChartObject, CrossTabObject, BlobFieldObject, MapObject, OlapGridObject, FieldHeadingObject, FlashObject }
    public enum OpenReportMethod { OpenReportByDefault, OpenReportByTempCopy }
    public enum ConnectionInfoType { Unknown, SQL, CRQE, MetaData, Query }
    public enum ExportDestinationType { NoDestination, DiskFile, ExchangeFolder, MicrosoftMail }
    public enum ExportFormatType
    {
        NoFormat, CrystalReport, RichText, WordForWindows, Excel, PortableDocFormat, HTML32, HTML40,
        ExcelRecord, EditableRTF, Text, CharacterSeparatedValues, TabSeperatedText, RPTR, Xml, ExcelWorkbook
    }
    public enum CsvExportSectionsOption { Export, ExportIsolated, DoNotExport }

    public abstract class ParameterValue
    {
        public abstract bool IsRange { get; }
        public string Description { get; set; }
    }

    public class ParameterDiscreteValue : ParameterValue
    {
        public object Value { get; set; }
        public override bool IsRange => false;
        public override string ToString() => Convert.ToString(Value);
    }

    /// <summary>
    /// Unlike the Crystal Reports class, which also has LowerBoundType and UpperBoundType to mark
    /// each end as inclusive, exclusive or unbounded, this stub keeps only the two values, so a
    /// range here carries no bound kinds.
    /// </summary>
    public class ParameterRangeValue : ParameterValue
    {
        public object StartValue { get; set; }
        public object EndValue { get; set; }
        public override bool IsRange => true;
        public override string ToString() => Convert.ToString(StartValue) + " - " + Convert.ToString(EndValue);
    }

    /// <summary>The values of a parameter; plain values are kept as discrete values.</summary>
    public class ParameterValues : IEnumerable
    {
        private readonly List<ParameterValue> mlist = new List<ParameterValue>();
        public int Count => mlist.Count;
        public ParameterValue this[int index] => mlist[index];
        public void Add(ParameterValue value) => mlist.Add(value);
        public void AddValue(object value) => mlist.Add(value as ParameterValue ?? new ParameterDiscreteValue { Value = value });
        public void AddRange(params object[] values) { foreach (var v in values) AddValue(v); }
        public void Clear() => mlist.Clear();
        public void RemoveAt(int index) => mlist.RemoveAt(index);
        public IEnumerator GetEnumerator() => mlist.GetEnumerator();
    }

    public class ParameterField
    {
        public string Name { get; set; }
        public string ReportName { get; set; }
        public ParameterValues CurrentValues { get; set; } = new ParameterValues();
        public ParameterValues DefaultValues { get; set; } = new ParameterValues();
    }

    public class ParameterFields : List<ParameterField>
    {
        public ParameterField this[string name] => Find(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
    }

    public class NameValuePair2
    {
        public NameValuePair2() { }
        public NameValuePair2(object name, object value) { Name = name; Value = value; }
        public object Name { get; set; }
        public object Value { get; set; }
    }

    public class NameValuePairs2 : List<NameValuePair2>
    {
        public object LookupValue(object name) => Find(p => Equals(p.Name, name))?.Value;
    }

    public class DbConnectionAttributes
    {
        public NameValuePairs2 Collection { get; set; } = new NameValuePairs2();
    }

    public class ConnectionInfo
    {
        public string ServerName { get; set; } = "";
        public string DatabaseName { get; set; } = "";
        public string UserID { get; set; } = "";
        public string Password { get; set; } = "";
        public bool IntegratedSecurity { get; set; }
        public ConnectionInfoType Type { get; set; }
        public DbConnectionAttributes Attributes { get; set; } = new DbConnectionAttributes();
        public NameValuePairs2 LogonProperties { get; set; } = new NameValuePairs2();
    }

    public class TableLogOnInfo
    {
        public string TableName { get; set; } = "";
        public string ReportName { get; set; } = "";
        public ConnectionInfo ConnectionInfo { get; set; } = new ConnectionInfo();
    }

    public class TableLogOnInfos : List<TableLogOnInfo> { }

    public abstract class ExportFormatOptions { }
    public class CharacterSeparatedValuesFormatOptions : ExportFormatOptions
    {
        public string Delimiter { get; set; } = ",";
        public string SeparatorText { get; set; } = "\"";
        public CsvExportSectionsOption GroupSectionsOption { get; set; }
        public CsvExportSectionsOption ReportSectionsOption { get; set; }
    }
    public class EditableRTFExportFormatOptions : ExportFormatOptions { }
    public class ExcelFormatOptions : ExportFormatOptions
    {
        public bool ExcelTabHasColumnHeadings { get; set; }
        public bool ExcelUseConstantColumnWidth { get; set; }
    }
    public class ExcelDataOnlyFormatOptions : ExportFormatOptions
    {
        public bool ExcelUseConstantColumnWidth { get; set; }
    }
    public class HTMLFormatOptions : ExportFormatOptions { }
    public class PdfFormatOptions : ExportFormatOptions { }
    public class PdfRtfWordFormatOptions : ExportFormatOptions { }
    public class XmlExportFormatOptions : ExportFormatOptions { }

    public abstract class ExportDestinationOptions { }
    public class DiskFileDestinationOptions : ExportDestinationOptions
    {
        public string DiskFileName { get; set; } = "";
    }

    public class ExportOptions
    {
        public ExportDestinationType ExportDestinationType { get; set; }
        public ExportFormatType ExportFormatType { get; set; }
        public ExportFormatOptions ExportFormatOptions { get; set; }
        public ExportDestinationOptions ExportDestinationOptions { get; set; }

        public static CharacterSeparatedValuesFormatOptions CreateCharacterSeparatedValuesFormatOptions() => new CharacterSeparatedValuesFormatOptions();
        public static EditableRTFExportFormatOptions CreateEditableRTFExportFormatOptions() => new EditableRTFExportFormatOptions();
        public static ExcelFormatOptions CreateExcelFormatOptions() => new ExcelFormatOptions();
        public static ExcelDataOnlyFormatOptions CreateDataOnlyExcelFormatOptions() => new ExcelDataOnlyFormatOptions();
        public static HTMLFormatOptions CreateHTMLFormatOptions() => new HTMLFormatOptions();
        public static PdfFormatOptions CreatePdfFormatOptions() => new PdfFormatOptions();
        public static PdfRtfWordFormatOptions CreatePdfRtfWordFormatOptions() => new PdfRtfWordFormatOptions();
        public static XmlExportFormatOptions CreateXmlExportFormatOptions() => new XmlExportFormatOptions();
        public static DiskFileDestinationOptions CreateDiskFileDestinationOptions() => new DiskFileDestinationOptions();
    }
}
