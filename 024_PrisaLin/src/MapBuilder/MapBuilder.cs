/*
 * Generates a map file, which is a serialized Translation, describing a database's tables as CSV
 * input. BuildNewMap picks a generator by provider type. The SqlClient path reads the database
 * catalog: GetTablesFromSQL lists the base tables, then one column query per table turns each
 * column into a DelimitedField under a Record named after that table. All of these Records go into
 * a single ControlRecord, and DTSCommon writes the Translation to the given path.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace PrisaLin.MapBuilder
{
	public class MapBuilder
	{
      private DTSCommon m_DTSCommon = new DTSCommon();

      /// <summary>
      /// OleDb and SqlClient each build a translation and serialize it to mapFilePath.
      /// OracleClient, or any other value, throws before anything is written.
      /// </summary>
      public bool BuildNewMap(string connectionString, ProviderType dbType, string mapFilePath)
      {
         bool bret = false;
         DataAccess da = new DataAccess(dbType);
         Translation translation = new Translation();

         switch (dbType)
         {
            case ProviderType.OleDb:
               translation = GetFoxProTableMapAsCSV(da,connectionString);
               m_DTSCommon.SerializeMap(translation, mapFilePath);
               break;
            case ProviderType.SqlClient:
               translation = GetSQLTableMapAsCSV(da, connectionString);
               m_DTSCommon.SerializeMap(translation, mapFilePath);
               break;
            default:
               throw new Exception(dbType.ToString() +  " not supported in MapBuilder.BuildNewMap.");
         }

         return bret;
      }
      /// <summary>
      /// Sets only the shared CSV settings: comma delimiter, first element skipped, skip-line error
      /// recovery, and null booleans read as false. The control-record list stays empty.
      /// </summary>
      internal Translation GetFoxProTableMapAsCSV(DataAccess da, string connectionString)
      {
         Translation translation = new Translation();
         translation.flatFileType = FlatFileType.CSV;
         translation.delimiter = ",";
         translation.skipFirstElement = true;
         translation.controlRecord = new System.Collections.Generic.List<ControlRecord>();
         translation.errorHandling = new ErrorHandling();
         translation.errorHandling.SetNullBooleanFieldsToFalse = true;
         translation.errorHandling.OnLineError = LineErrorRecoveryAction.SkipLine;
         translation.errorHandling.ExcelNeverNullColumn = "HEADER_TABLE";
         
         return translation;
      }
      /// <summary>
      /// Applies the same CSV settings as the OleDb path, then fills one ControlRecord with a
      /// Record for each base table.
      /// </summary>
      internal Translation GetSQLTableMapAsCSV(DataAccess da, string connectionString)
      {
         Translation translation = new Translation();
         translation.flatFileType = FlatFileType.CSV;
         translation.delimiter = ",";
         translation.skipFirstElement = true;
         translation.controlRecord = new System.Collections.Generic.List<ControlRecord>();
         ControlRecord cRec = new ControlRecord();
         translation.errorHandling = new ErrorHandling();
         translation.errorHandling.SetNullBooleanFieldsToFalse = true;
         translation.errorHandling.OnLineError = LineErrorRecoveryAction.SkipLine;
         translation.errorHandling.ExcelNeverNullColumn = "HEADER_TABLE";
       
         List<string> tables = GetTablesFromSQL(da, connectionString);

         foreach (string table in tables)
         {
            Record tableRecord = new Record();
            // Single quotes in the table name are doubled so the name stays inside the SQL
            // literal; for example, Order's becomes Order''s. The WHERE clause fixes TABLE_NAME
            // and column names are unique within a table, so the ORDER BY sorts by COLUMN_NAME.
            // Fields therefore come out in alphabetical order rather than ordinal order.
            string selectStatement = "SELECT c.TABLE_NAME, COLUMN_NAME, IsNull(CHARACTER_MAXIMUM_LENGTH,'') as MAX_LENGTH, DATA_TYPE, IS_NULLABLE FROM INFORMATION_SCHEMA.COLUMNS c WHERE TABLE_NAME = '" + table.Replace("'", "''") + "' order by c.TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION";
            
            IDbDataAdapter adapter = da.CreateDataAdapter(selectStatement, connectionString);
            DataSet ds = new DataSet();
            adapter.Fill(ds);
            if (ds.Tables.Count > 0)
            {
               int iRow = 0;
               foreach (DataRow dr in ds.Tables[0].Rows)
               {
                  // Every returned row must belong to the requested table; any other name aborts
                  // the whole map build.
                  if(table != dr["TABLE_NAME"].ToString())
                  {
                     throw new Exception("Incorrect table data returned.");
                  }
                  // The header comes from the first row only. A table that returns no column rows
                  // still gets a Record, with a null header and no fields.
                  if (iRow == 0)
                  {
                     tableRecord.header = dr["TABLE_NAME"].ToString();
                  }
                  DelimitedField delimitedField = new DelimitedField();
                  delimitedField.database.table = dr["TABLE_NAME"].ToString();
                  delimitedField.database.column = dr["COLUMN_NAME"].ToString();
                  delimitedField.file.elementName = dr["COLUMN_NAME"].ToString();
                  delimitedField.database.dbType = dr["DATA_TYPE"].ToString();
                  // Stores the name of the type that DTSCommon maps the SQL type to, with
                  // "System." removed, so System.Int32 is stored as Int32.
                  delimitedField.file.dataType = m_DTSCommon.GetTypeFromString(dr["DATA_TYPE"].ToString()).ToString().Replace("System.", "");
                  string max_length = dr["MAX_LENGTH"].ToString();
                  // An empty MAX_LENGTH leaves fieldLength at 0. Any other text is parsed as an
                  // integer and throws if it is not one.
                  if (max_length.Length > 0)
                  {
                    delimitedField.database.fieldLength = Convert.ToInt32(max_length);
                  }
                  // Only the text NO, in any letter case, marks a column as non-nullable; every
                  // other value keeps the default of true.
                  if (dr["IS_NULLABLE"].ToString().ToUpper() == "NO"){
                    delimitedField.database.allowDbNull = false;
                  }

                  tableRecord.delimitedField.Add(delimitedField);
                  iRow = iRow + 1;
               }
            }
            if (tableRecord != null)
            {
               cRec.record.Add(tableRecord);
            }
         }
         if (cRec != null)
         {
            translation.controlRecord.Add(cRec);
         }

         return translation;
      }
      internal List<string> GetTablesFromSQL(DataAccess da, string connectionString)
      {
         // Restricts the list to base tables, so views are left out of the map.
         string selectStatement = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE'";
         IDbDataAdapter adapter = da.CreateDataAdapter(selectStatement, connectionString);
         DataSet ds = new DataSet();
         adapter.Fill(ds);
         List<string> names = new List<string>();
         foreach (DataRow dr in ds.Tables[0].Rows)
         {
            names.Add(dr["TABLE_NAME"].ToString());
         }
         return names;
      }
	}
}
