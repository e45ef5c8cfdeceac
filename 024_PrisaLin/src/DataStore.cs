using System;
using System.Data;
using System.Collections.Generic;

namespace PrisaLin
{
  /// <summary>
  /// Used as a temporary store for data from a flat file until it can be 
  /// committed to a dataset.
  /// </summary>
  /// <remarks>
  /// New values can be added and existing values updated.
  /// </remarks>
  public class DataStore
  {
    #region private members

    private List<DataStoreTable> m_dataStoreTables = new List<DataStoreTable>();

    #endregion

    #region Public methods

    /// <summary>
    /// Returns the index of the DataStoreTable or -1 if it does not exist.
    /// </summary>
    /// <param name="tableName">DataStoreTable name</param>
    /// <returns></returns>
    public int TableExists(string tableName)
    {
      return TableExists(tableName, false);
    }

    /// <summary>
    /// Returns the index of the DataStoreTable or -1 if it does not exist.  The create argument 
    /// can be used to indicate that a missing table should automatically be created.
    /// </summary>
    /// <param name="tableName">DataStoreTable name</param>
    /// <param name="create">Indicates method should create a new table if one does not exist</param>
    /// <returns></returns>
    public int TableExists(string tableName, bool create)
    {
      int returnInt = -1;
      int count = 0;
      try
      {
        if (m_dataStoreTables.Count > 0)
        {
          foreach (DataStoreTable dataStoreTable in m_dataStoreTables)
          {
            // The search does not stop at the first match, so with duplicate names the index of
            // the last one is returned.
            if (dataStoreTable.TableName == tableName)
              returnInt = count;
            count++;
          }
        }
      }
      catch
      { }
      // With create set, a missing table is added but -1 is still returned, so the caller must
      // look it up again to get its index.
      if ((returnInt < 0) & create)
      {
        m_dataStoreTables.Add(new DataStoreTable(tableName));
      }
      return returnInt;
    }

    #endregion

    #region Properties

    /// <summary>
    /// Array of DataStoreTables
    /// </summary>
    public List<DataStoreTable> DataStoreTables
    {
      get { return m_dataStoreTables; }
      set { m_dataStoreTables = value; }
    }

    #endregion
  }

  /// <summary>
  /// Describes a table and contains one or more records.
  /// </summary>
  public class DataStoreTable
  {
    #region private members

    private string m_tableName;
    /// <summary>
    /// Defaults to 0; the flat file loader raises it when a later control record writes to this
    /// table.
    /// </summary>
    private int m_controlRecordNumber = 0;
    private List<DataStoreRecord> m_dataStoreRecords = new List<DataStoreRecord>();

    #endregion

    #region Constructors

    /// <summary>
    /// Constructor
    /// </summary>
    public DataStoreTable()
    {

    }

    /// <summary>
    /// Constructor allows the table name to be specified
    /// </summary>
    /// <param name="tableName">The table name</param>
    public DataStoreTable(string tableName)
    {
      m_tableName = tableName;
    }

    /// <summary>
    /// Constructor allows the table name and the first record to be specified
    /// </summary>
    /// <param name="tableName">The table name</param>
    /// <param name="record">The record to be added for the table</param>
    public DataStoreTable(string tableName, DataStoreRecord record)
    {
      m_tableName = tableName;
      m_dataStoreRecords.Add(record);
    }

    #endregion

    #region Properties

    /// <summary>
    /// The associated ControlRecord number or 0 depending on how the translation files is structured.
    /// </summary>
    public int ControlRecordNumber
    {
      get { return m_controlRecordNumber; }
      set { m_controlRecordNumber = value; }
    }

    /// <summary>
    /// Array of associated DataStoreRecord objects.
    /// </summary>
    public List<DataStoreRecord> DataStoreRecords
    {
      get { return m_dataStoreRecords; }
      set { m_dataStoreRecords = value; }
    }

    /// <summary>
    /// The associated DataTable name
    /// </summary>
    public string TableName
    {
      get { return m_tableName; }
      set { m_tableName = value; }
    }

    #endregion
  }


  /// <summary>
  /// A collection of DataStoreElement objects that corresponds to one associated DataTable.
  /// </summary>
  public class DataStoreRecord
  {
    #region private members

    string m_header;
    int m_lineNumber;
    private List<DataStoreElement> m_dataStoreElements = new List<DataStoreElement>();
    /// <summary>
    /// Kept alongside DataStoreElements as a separate list; the loaders shown add elements only to
    /// DataStoreElements.
    /// </summary>
    private List<DataStoreElement> m_controlRecordData = new List<DataStoreElement>();

    #endregion

    #region Constructors

    /// <summary>
    /// Constructor
    /// </summary>
    public DataStoreRecord()
    {

    }

    /// <summary>
    /// Constructor allows the header to be specified
    /// </summary>
    /// <param name="header">The header</param>
    public DataStoreRecord(string header)
    {
      m_header = header;
    }

    /// <summary>
    /// Constructor allows the line number to be specified
    /// </summary>
    /// <param name="lineNumber">The line number</param>
    public DataStoreRecord(int lineNumber)
    {
      m_lineNumber = lineNumber;
    }

    #endregion

    #region Properties

    /// <summary>
    /// Array of DataStoreElement objects
    /// </summary>
    public List<DataStoreElement> DataStoreElements
    {
      get { return m_dataStoreElements; }
      set { m_dataStoreElements = value; }
    }

    /// <summary>
    /// Multiple data store items
    /// </summary>
    public List<DataStoreElement> ControlRecordDatas
    {
      get { return m_controlRecordData; }
      set { m_controlRecordData = value; }
    }

    /// <summary>
    /// Returns or sets the header property
    /// </summary>
    public string Header
    {
      get { return m_header; }
      set { m_header = value; }
    }

    /// <summary>
    /// Returns or sets the lineNumber property
    /// </summary>
    public int LineNumber
    {
      get { return m_lineNumber; }
      set { m_lineNumber = value; }
    }

    #endregion
  }

  /// <summary>
  /// Represents a single column and it's value.
  /// </summary>
  /// <remarks>
  /// This is used as the base object for the DataStore class.
  /// </remarks>
  public class DataStoreElement
	{
    #region Private members

    private string m_columnName;
		private System.Type m_dataType;
		private string m_dbType;
    private object m_dataValue;
    private string m_dateTimeFormat;
    private int m_fieldLength;
    private string m_DbDateTimeFormat;
    /// <summary>
    /// Defaults used when the map sets nothing: nulls allowed, left alignment, and -1 for no
    /// implied decimal position.
    /// </summary>
    private bool m_allowDbNull = true ;
    private string m_align = "Left" ;
    private int m_DbImpliedDecimalAt = -1 ;

    #endregion

    #region Constructors

    /// <summary>
    /// Constructor
    /// </summary>
    public DataStoreElement()
    { 
    }

    /// <summary>
    /// Constructor
    /// </summary>
    /// <param name="columnName">The associated column name</param>
    /// <param name="databaseType">The database type</param>
    /// <param name="fieldLength">The field length</param>
    public DataStoreElement(string columnName, string databaseType, int fieldLength)
    { 
      m_columnName = columnName;
      m_dbType = databaseType;

      // A zero or negative field length leaves the length at 0.
      if (fieldLength > 0)
      {
        m_fieldLength = fieldLength;
      }
    }

    #endregion

    #region Properties

    /// <summary>
    /// The database implied decimal at position
    /// </summary>
    public int DbImpliedDecimalAt
    {
      get { return m_DbImpliedDecimalAt ; }
      set { m_DbImpliedDecimalAt = value ; }
    }

    /// <summary>
    /// The database datetime format
    /// </summary>
    public string DbDateTimeFormat
    {
      get { return m_DbDateTimeFormat ; }
      set { m_DbDateTimeFormat = value ; }
    }

    /// <summary>
    /// The flat file alignment
    /// </summary>
    public string Align
    {
      get { return m_align ; }
      set { m_align = value ; }
    }

    /// <summary>
    /// Whether database column allow NULL values
    /// </summary>
    public bool AllowDbNull
    {
      get { return m_allowDbNull ; }
      set { m_allowDbNull = value ; }
    }

    /// <summary>
    /// The column name!
    /// </summary>
    public string ColumnName
    {
      get { return m_columnName; }
      set { m_columnName = value; }
    }

    /// <summary>
    /// The DataTable (.NET) datatype.
    /// </summary>
    public System.Type DataType
    {
      get { return m_dataType; }
      set { m_dataType = value; }
    }
		
    /// <summary>
    /// The database type
    /// </summary>
    public string dbType
    {
      get { return m_dbType; }
      set { m_dbType = value; }
    }

    /// <summary>
    /// The actual data
    /// </summary>
    public object DataValue
    {
      get { return m_dataValue; }
      set { m_dataValue = value; }
    }

    /// <summary>
    /// The date time format
    /// </summary>
    public string DateTimeFormat
    {
      get { return m_dateTimeFormat; }
      set { m_dateTimeFormat = value; }
    }

    /// <summary>
    /// Returns or sets the field length
    /// </summary>
    public int FieldLength
    {
      get 
      { 
        return m_fieldLength;
      }
      set
      {
        // Don't populate this value unless it's greater than zero!
        int localVal = value;
        // Values of zero or less are stored as 0, the same rule the constructor applies.
        if (localVal > 0)
        {
          m_fieldLength = localVal;
        }
        else
        {
          m_fieldLength = 0;
        }
      }
    }
		
    #endregion

	}
}
