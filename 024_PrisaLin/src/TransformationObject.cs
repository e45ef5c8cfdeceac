/*
 * Defines the object model of the XML map file handled by XmlSerializer. A Translation holds
 * file-format attributes, error handling, an optional select override and a list of
 * ControlRecords. Each ControlRecord holds ID entries and Records, whose fixed-length or delimited
 * fields pair a FileElement, giving where a value sits in the file, with a DatabaseElement, giving
 * where it goes in the database. GetRecordNamesByRecordIndex flattens the delimited fields of one
 * Record into ColumnMapping objects. Field initializers supply the values that are kept when an
 * attribute or element is absent from the XML.
 */
using System.Collections.Generic;
using System.Xml;
using System.Xml.Serialization;

namespace PrisaLin
{
    [XmlRoot("Translation", Namespace = "http://tempuri.org/ImportExportFile.xsd", IsNullable = false)]
    public class Translation
    {
        /// <summary>
        /// Lists marked XmlElement are written as repeated elements directly under their parent,
        /// with no wrapping element.
        /// </summary>
        [XmlElement("ControlRecord")]
        public List<ControlRecord> controlRecord = new List<ControlRecord>();
        [XmlElement("ErrorHandling")]
        public ErrorHandling errorHandling = new ErrorHandling();
        /// <summary>
        /// Null by default, and while it is null no SQLSelectOverride element is written.
        /// </summary>
        [XmlElement("SQLSelectOverride")]
        public SQLSelectOverride sqlSelectOverride;
        [XmlAttribute]
        public string lineTerminator = string.Empty;
        /// <summary>
        /// flatFileType reads as FixedLength, value 0, when the attribute is absent; delimiter and
        /// csvHeaderColumnName stay null.
        /// </summary>
        [XmlAttribute]
        public FlatFileType flatFileType;
        [XmlAttribute]
        public string delimiter;
        [XmlAttribute]
        public bool skipFirstElement;
        [XmlAttribute]
        public string csvHeaderColumnName;
        /// <summary>
        /// Reads only the delimitedField list of
        /// controlRecord[controlRecordIndex].record[recordIndex]; fixed-length fields are ignored,
        /// and an index outside either list throws ArgumentOutOfRangeException. An inferred field
        /// gets the placeholder source name inferredField instead of its elementName. staticValue
        /// and dataType are copied in both cases, and the record number of each mapping stays -1.
        /// </summary>
        public List<ColumnMapping> GetRecordNamesByRecordIndex(int controlRecordIndex, int recordIndex)
        {
            List<ColumnMapping> mapping = new List<ColumnMapping>();
            foreach (DelimitedField delim in this.controlRecord[controlRecordIndex].record[recordIndex].delimitedField)
            {
                ColumnMapping columnMapping = new ColumnMapping();
                columnMapping.DBColumnName = delim.database.column;
                columnMapping.DBType = delim.database.dbType;
                if (delim.file.inferredField)
                {
                    columnMapping.inferredField = true;
                    columnMapping.SourceColumnName = "inferredField";
                    columnMapping.staticValue = delim.file.staticValue;
                }
                else
                {
                    columnMapping.SourceColumnName = delim.file.elementName;
                    columnMapping.staticValue = delim.file.staticValue;
                }
                columnMapping.SourceType = delim.file.dataType;
                mapping.Add(columnMapping);
            }

            return mapping;
        }
    }
    /// <summary>
    /// Matches one database column with its source column or static value; a record value of -1
    /// means no record has been assigned.
    /// </summary>
    public class ColumnMapping
    {
        public string DBColumnName;
        public string SourceColumnName;
        public string DBType;
        public string SourceType;
        public bool inferredField;
        public string staticValue;
        public int record = -1;
    }
    public class RecordMapping
    {
        public List<ColumnMapping> ColumnMappings;
        public int record = -1;
    }
    public class ErrorHandling
    {
        /// <summary>
        /// OnLineError reads as SkipLine, value 0, when the attribute is missing.
        /// </summary>
        [XmlAttribute]
        public LineErrorRecoveryAction OnLineError;
        [XmlAttribute]
        public bool SetNullBooleanFieldsToFalse;
        [XmlAttribute]
        public string ExcelNeverNullColumn;
    }
    public class SQLSelectOverride
    {
        [XmlAttribute("TableName")]
        public string tableName;
        [XmlAttribute("SelectStatement")]
        public string selectStatement;
    }
    public class ControlRecord
    {
        /// <summary>
        /// Null unless the XML contains ID elements, whereas record starts as an empty list.
        /// </summary>
        [XmlElement("ID", IsNullable = true)]
        public List<ID> iD;
        [XmlElement("Record")]
        public List<Record> record = new List<Record>();
    }
    public class ID
    {
        [XmlAttribute]
        public int num;
        [XmlAttribute]
        public string dataType;
        [XmlAttribute]
        public int start;
        [XmlAttribute]
        public int length;
        [XmlAttribute]
        public int element;
        [XmlAttribute]
        public string header;
        [XmlAttribute]
        public string dateTimeFormat;
    }
    public class Record
    {
        [XmlElement("Header")]
        public string header;
        /// <summary>
        /// lineNumber reads as 0 when the element is absent. controlRecordData starts null, while
        /// both field lists start empty.
        /// </summary>
        [XmlElement("LineNumber")]
        public int lineNumber;
        [XmlElement("ControlRecordData", IsNullable = true)]
        public List<ControlRecordData> controlRecordData;
        [XmlElement("FixedLengthField", IsNullable = true)]
        public List<FixedLengthField> fixedLengthField = new List<FixedLengthField>();
        [XmlElement("DelimitedField", IsNullable = true)]
        public List<DelimitedField> delimitedField = new List<DelimitedField>();
        [XmlElement("SheetName")]
        public string sheetName;
    }
    public class ControlRecordData
    {
        [XmlAttribute]
        public int num;
        [XmlAttribute]
        public string dbType;
        [XmlAttribute]
        public int fieldLength;
        [XmlAttribute]
        public string column;
        [XmlAttribute]
        public string table;
    }
    /// <summary>
    /// Unlike DelimitedField, both parts stay null until they are set or read from XML.
    /// </summary>
    public class FixedLengthField
    {
        [XmlElement("File")]
        public FileElement file;
        [XmlElement("Database")]
        public DatabaseElement database;
    }
    /// <summary>
    /// file and database start as fresh objects, so GetRecordNamesByRecordIndex can read them even
    /// when the XML omits those elements; relationship stays null.
    /// </summary>
    public class DelimitedField
    {
        [XmlElement("Relationship")]
        public RelationshipElement relationship;
        [XmlElement("File")]
        public FileElement file = new FileElement();
        [XmlElement("Database")]
        public DatabaseElement database = new DatabaseElement();
    }
    public class FileElement
    {
        [XmlAttribute]
        public int start;
        [XmlAttribute]
        public int length;
        [XmlAttribute]
        public int element;
        [XmlAttribute]
        public string elementName;
        [XmlAttribute]
        public string dataType = string.Empty;
        /// <summary>
        /// Alignment is free text that defaults to Left, and padding defaults to a single space.
        /// impliedDecimalAt, subStringStart and subStringLength all start at -1.
        /// </summary>
        [XmlAttribute]
        public string align = "Left";
        [XmlAttribute]
        public string paddingCharacter = " ";
        [XmlAttribute]
        public string dateTimeFormat;
        [XmlAttribute]
        public int impliedDecimalAt = -1;
        [XmlAttribute]
        public bool inferredField;
        [XmlAttribute]
        public string staticValue;
        [XmlAttribute]
        public int subStringStart = -1;
        [XmlAttribute]
        public int subStringLength = -1;
    }
    public class DatabaseElement
    {
        [XmlAttribute]
        public string column;
        [XmlAttribute]
        public string table;
        [XmlAttribute]
        public string dbType;
        [XmlAttribute]
        public int fieldLength;
        [XmlAttribute]
        public string dateTimeFormat;
        /// <summary>
        /// Defaults are not unique, not a key field and nulls allowed; both numeric settings start
        /// at -1.
        /// </summary>
        [XmlAttribute]
        public bool unique = false;
        [XmlAttribute]
        public bool primaryKeyField = false;
        [XmlAttribute]
        public bool allowDbNull = true;
        [XmlAttribute]
        public int dbImpliedDecimalAt = -1;
        [XmlAttribute]
        public int primaryKeyStartingValue = -1;
    }
    public class RelationshipElement
    {
        [XmlAttribute]
        public string PKTable;
        [XmlAttribute]
        public string PKColumn;
        [XmlAttribute]
        public string FKTable;
        [XmlAttribute]
        public string FKColumn;
        [XmlAttribute]
        public bool forceNewRow;
    }
    /// <summary>
    /// Holds a database table name and its file tables. Both fields start null under either
    /// constructor, because the one taking a Translation assigns nothing.
    /// </summary>
    internal class TranslationMap
    {
        internal TranslationMap() { }
        internal TranslationMap(Translation translation)
        {
        }
        internal string DatabaseTable;
        internal List<FileTable> FileTables;
    }
    /// <summary>
    /// FileTable and FileColumn only hold fields, and their strings and lists start null.
    /// </summary>
    internal class FileTable
    {
        public FileTable() { }
        internal string TableName;
        internal List<FileColumn> FileColumns;
    }
    internal class FileColumn
    {
        public FileColumn() { }
        internal string ColumnName;
        internal string StaticValue;
    }
}
