/*
 * Exports the tables of a DataSet either to a text file shaped by a deserialized map or into a
 * database. The flat-file path reads a Translation from a map file and asks the shared DTSCommon
 * helper for a FileStore naming the tables and columns to write. It formats every row into one
 * in-memory buffer according to the file type, then writes that buffer to disk. The database path
 * opens a provider-specific connection through DataAccess. SQL Server data goes through
 * SqlBulkCopy inside a named transaction and falls back to parameterized row-by-row INSERTs when
 * the bulk copy reports a column-mapping error, while other providers use the row-by-row INSERTs
 * directly.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.IO;
using System.Data;
using System.Data.Sql;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Data.OracleClient;

namespace PrisaLin
{
    /// <summary>
    /// The internal methods in the Publics region are the entry points; the private Export_ methods
    /// in the Main region do the formatting and loading.
    /// </summary>
    class DataTo
    {

        /// <summary>
        /// Shared helper used by every method here for map deserialization, FileStore building,
        /// truncation, identity-insert control and SqlBulkCopy setup.
        /// </summary>
        DTSCommon dtsCommon = new DTSCommon();

        #region Publics

        /// <summary>
        /// Exports every table the map describes; the map file is read again on each call.
        /// </summary>
        internal void ToFlatFile(DataSet dataSet, string flatFilePath, string mapFilePath)
        {
            Translation trn = dtsCommon.DeserializeMap(mapFilePath);

            Export_ToFlatFile(dataSet, trn, flatFilePath);
        }

        /// <summary>
        /// Exports like ToFlatFile but keeps only the map records whose header equals tableName, so
        /// only that table's layout is written.
        /// </summary>
        internal void ToFlatFileTable(DataSet dataSet, string flatFilePath, string mapFilePath, string tableName)
        {
            Translation trn = dtsCommon.DeserializeMap(mapFilePath);

            //build a new translation just with the controlRecord we're going after.
            Translation customTrn = new Translation();

            // Format settings are copied so the filtered translation writes with the same
            // delimiter, file type and error handling as the full map.
            customTrn.errorHandling = trn.errorHandling;
            customTrn.delimiter = trn.delimiter;
            customTrn.csvHeaderColumnName = trn.csvHeaderColumnName;
            customTrn.skipFirstElement = trn.skipFirstElement;
            customTrn.flatFileType = trn.flatFileType;

            foreach (ControlRecord ctrl in trn.controlRecord)
            {
                customTrn.controlRecord = new List<ControlRecord>();
                customTrn.controlRecord.Add(new ControlRecord());
                customTrn.controlRecord[0].record = new List<Record>();

                foreach (Record rec in ctrl.record)
                {
                    // Plain string equality is ordinal and case-sensitive: a record headed
                    // "Orders" does not match tableName "orders".
                    if (rec.header == tableName)
                    {
                        customTrn.controlRecord[0].record.Add(rec);
                    }
                }

            }

            Export_ToFlatFile(dataSet, customTrn, flatFilePath);
        }

        /// <summary>
        /// Loads a single table into SQL Server through the bulk path. The table is wrapped in a
        /// new DataSet, and adding a table that already belongs to another DataSet throws, so
        /// callers must pass a standalone table.
        /// </summary>
        internal void ToDatabaseTableSql(DataTable dataTable, string connectionString, bool truncateTableFirst)
        {
            DataAccess dataAccess = new DataAccess(ProviderType.SqlClient);
            IDbConnection connection = dataAccess.CreateConnection(connectionString);

            DataSet dataSet = new DataSet();
            dataSet.Tables.Add(dataTable);

            // Opened before the try so a failed Open skips the Close in finally;
            // Export_ToSqlDatabase may close the connection itself on failure, in which case the
            // Close below does nothing.
            connection.Open();
            try
            {
                Export_ToSqlDatabase(dataSet, connection, connectionString, truncateTableFirst);
            }
            catch (Exception dbException)
            {

                throw dbException;
            }
            finally
            {
                connection.Close();
            }
        }

        /// <summary>
        /// Picks the load strategy by provider: SqlClient goes through bulk copy, and every other
        /// provider optionally truncates each table and then runs the generic INSERT loop.
        /// </summary>
        internal void ToDatabase(DataSet dataSet, ProviderType providerType, string connectionString, bool truncateTablesFirst)
        {
            DataAccess dataAccess = new DataAccess(providerType);

            IDbConnection connection = dataAccess.CreateConnection(connectionString);

            connection.Open();
            try
            {
                if (providerType == ProviderType.SqlClient)
                {
                    Export_ToSqlDatabase(dataSet, connection, connectionString, truncateTablesFirst);
                }
                else
                {
                    if (truncateTablesFirst)
                    {
                        foreach (DataTable dt in dataSet.Tables)
                        {
                            // Truncation receives only the connection string and provider, not the
                            // open connection or any transaction, so it runs before and outside
                            // the insert transaction.
                            dtsCommon.TruncateTable(connectionString, dt.TableName, providerType);
                        }
                    }

                    Export_ToDatabase(dataSet, connection, dataAccess);
                }

            }
            catch (Exception dbException)
            {

                throw dbException;

            }
            finally
            {
                connection.Close();

            }
        }
        #endregion

        #region Main
        /// <summary>
        /// Builds the whole file in memory, then streams it out. Only the columns listed in the
        /// FileStore are written, in FileStore order, with values read from the DataSet table of
        /// the same name. If flatFileType matches none of the three branches, the buffer stays
        /// empty and the file is created or overwritten with no rows.
        /// </summary>
        private void Export_ToFlatFile(DataSet dataSet, Translation translation, string flatFilePath)
        {
            string filedest = flatFilePath;

            FileStore fileStore = dtsCommon.BuildFileStore(dataSet, translation);

            StringBuilder outputFileBuffer = new StringBuilder(1024);
            StringBuilder dataValue = new StringBuilder();
            int bufferSize;
            string columnString;
            decimal decColumnValue;
            DateTime dtColumnValue;
            int decimalPosition;
            string decimalReplace;


            // Fixed-length layout: each row becomes one line of columns laid side by side, each
            // padded to column.Length with the column's padding character, and no header line is
            // written.
            if (translation.flatFileType == FlatFileType.FixedLengthNoHeader)
            {
                foreach (FileStoreTable table in fileStore.Tables)
                {
                    for (int i = 0; i < dataSet.Tables[table.TableName].Rows.Count; i++)
                    {
                        foreach (FileStoreColumn column in table.Columns)
                        {
                            if (dataValue.Length > 0)
                            {
                                dataValue.Remove(0, dataValue.Length);
                            }
                            if (dataSet.Tables[table.TableName].Rows[i][column.ColumnName].ToString() != null)
                            {
                                switch (column.DataType.ToString())
                                {
                                    case "System.DateTime":
                                        dtColumnValue = System.Convert.ToDateTime(dataSet.Tables[table.TableName].Rows[i][column.ColumnName]);
                                        dataValue.Append(dtColumnValue.ToString(column.DateTimeFormat));
                                        break;
                                    case "System.Decimal":
                                        // Implied decimal: the value is formatted with
                                        // ImpliedDecimalAt fraction digits and the point is then
                                        // removed. Example: 12.3 with ImpliedDecimalAt 2 gives
                                        // "12.30" and then "1230"; with 0, "f0" gives "12", which
                                        // has no point and is appended unchanged. A negative
                                        // ImpliedDecimalAt writes the value's default string.
                                        if (column.ImpliedDecimalAt >= 0)
                                        {
                                            decColumnValue = System.Convert.ToDecimal(dataSet.Tables[table.TableName].Rows[i][column.ColumnName]);
                                            decimalReplace = decColumnValue.ToString("f" + column.ImpliedDecimalAt.ToString()).ToString();
                                            decimalPosition = decimalReplace.LastIndexOf(".");
                                            if (decimalPosition >= 0)
                                            {
                                                dataValue.Append(decimalReplace.Remove(decimalPosition, 1));
                                                break;
                                            }
                                            else
                                            {
                                                dataValue.Append(decimalReplace);
                                                break;
                                            }
                                        }
                                        else
                                        {
                                            decColumnValue = System.Convert.ToDecimal(dataSet.Tables[table.TableName].Rows[i][column.ColumnName]);
                                            dataValue.Append(decColumnValue.ToString());
                                            break;
                                        }
                                    // Other types are trimmed and cut down to column.Length.
                                    // Example with Length 5 and "ABCDEFG": Left alignment keeps
                                    // "ABCDE", while any other alignment keeps the last five
                                    // characters, "CDEFG". Only this branch shortens values;
                                    // DateTime and Decimal text is padded but not cut.
                                    default:
                                        dataValue.Append(dataSet.Tables[table.TableName].Rows[i][column.ColumnName].ToString().Trim());
                                        if (dataValue.Length > column.Length)
                                        {
                                            if (column.Align == "Left")
                                            {
                                                dataValue.Remove(column.Length, dataValue.Length - column.Length);
                                            }
                                            else
                                            {
                                                dataValue.Remove(0, (dataValue.Length - column.Length));
                                            }
                                        }
                                        break;
                                }

                                // Align must be exactly "Left" or "Right": Left pads on the right,
                                // Right pads on the left, and a column with any other Align value
                                // adds nothing to the line.
                                if (column.Align == "Left")
                                {
                                    outputFileBuffer.Append(dataValue.ToString().PadRight(column.Length, System.Convert.ToChar(column.PaddingCharacter)));
                                }
                                if (column.Align == "Right")
                                {
                                    outputFileBuffer.Append(dataValue.ToString().PadLeft(column.Length, System.Convert.ToChar(column.PaddingCharacter)));
                                }
                            }
                        }
                        outputFileBuffer.Append(System.Environment.NewLine);
                    }
                }
            }

            else if (translation.flatFileType == FlatFileType.Delimited)
            {
                // Delimited layout: every value, including the last in the row, is followed by the
                // delimiter, and each row ends with lineTerminator followed by a newline. Example
                // with "|" and two columns: "1|x|" then the terminator and a newline.
                foreach (FileStoreTable table in fileStore.Tables)
                {
                    for (int i = 0; i < dataSet.Tables[table.TableName].Rows.Count; i++)
                    {
                        foreach (FileStoreColumn column in table.Columns)
                        {
                            if (dataValue.Length > 0)
                            {
                                dataValue.Remove(0, dataValue.Length);
                            }
                            if (dataSet.Tables[table.TableName].Rows[i][column.ColumnName].ToString() != null)
                            {
                                switch (column.DataType.ToString())
                                {
                                    case "System.DateTime":
                                        dtColumnValue = System.Convert.ToDateTime(dataSet.Tables[table.TableName].Rows[i][column.ColumnName]);
                                        dataValue.Append(dtColumnValue.ToString(column.DateTimeFormat));
                                        break;
                                    case "System.Decimal":
                                        if (column.ImpliedDecimalAt >= 0)
                                        {
                                            decColumnValue = System.Convert.ToDecimal(dataSet.Tables[table.TableName].Rows[i][column.ColumnName]);
                                            columnString = decColumnValue.ToString("f" + column.ImpliedDecimalAt.ToString()).ToString();
                                            decimalPosition = columnString.LastIndexOf(".");
                                            if (decimalPosition >= 0)
                                            {
                                                dataValue.Append(columnString.Remove(decimalPosition, 1));
                                                break;
                                            }
                                            else
                                            {
                                                dataValue.Append(columnString);
                                                break;
                                            }
                                        }
                                        else
                                        {
                                            decColumnValue = System.Convert.ToDecimal(dataSet.Tables[table.TableName].Rows[i][column.ColumnName]);
                                            dataValue.Append(decColumnValue.ToString());
                                            break;
                                        }
                                    default:
                                        // Written as-is here, neither trimmed nor shortened,
                                        // unlike the fixed-length branch.
                                        dataValue.Append(dataSet.Tables[table.TableName].Rows[i][column.ColumnName].ToString());
                                        break;
                                }

                                dataValue.Append(translation.delimiter);
                                outputFileBuffer.Append(dataValue.ToString());

                            }
                        }

                        outputFileBuffer.Append(translation.lineTerminator);
                        outputFileBuffer.Append(System.Environment.NewLine);

                    }

                }

            }

            else if (translation.flatFileType == FlatFileType.CSV)
            {
                // CSV layout: for each table a header line of column names, then one line per row.
                // The header always separates names with a comma, while data rows use
                // translation.delimiter.
                foreach (FileStoreTable table in fileStore.Tables)
                {
                    int k = 0;
                    int columnCount = 0;

                    foreach (FileStoreColumn column in table.Columns)
                    {
                        // The comma goes before every name except the first, so columns a, b and c
                        // give "a,b,c".
                        if (columnCount > 0 && columnCount < table.Columns.Count)
                        {
                            outputFileBuffer.Append(",");

                        }
                        outputFileBuffer.Append(column.ColumnName);
                        columnCount = columnCount + 1;
                    }

                    outputFileBuffer.Append(System.Environment.NewLine);

                    for (; k < dataSet.Tables[table.TableName].Rows.Count; k++)
                    {
                        // x is the 1-based position of the current column and is used to leave the
                        // delimiter off after the last value of the row.
                        int x = 1;
                        foreach (FileStoreColumn column in table.Columns)
                        {
                            if (dataValue.Length > 0)
                            {
                                dataValue.Clear();
                            }
                            // Null and DBNull cells write only a delimiter, so an empty field
                            // still keeps the later columns in their places.
                            if (dataSet.Tables[table.TableName].Rows[k][column.ColumnName] != DBNull.Value && dataSet.Tables[table.TableName].Rows[k][column.ColumnName] != null)
                            {
                                switch (column.DataType.ToString())
                                {
                                    // A string that contains the delimiter is wrapped in double
                                    // quotes so the delimiter inside it is not read as a field
                                    // break.
                                    case "System.String":
                                        if (dataSet.Tables[table.TableName].Rows[k][column.ColumnName].ToString().Contains(translation.delimiter))
                                        {
                                            dataValue.Append("\"");
                                        }
                                        dataValue.Append(dataSet.Tables[table.TableName].Rows[k][column.ColumnName].ToString());
                                        if (dataSet.Tables[table.TableName].Rows[k][column.ColumnName].ToString().Contains(translation.delimiter))
                                        {
                                            dataValue.Append("\"");
                                        }
                                        break;
                                    case "System.DateTime":
                                        // An empty format is replaced by a default and stored back
                                        // on the column, so later rows of the same table reuse it.
                                        if (column.DateTimeFormat == null || column.DateTimeFormat == string.Empty)
                                        {
                                            column.DateTimeFormat = "MM/dd/yyy hh:mm:ss";
                                        }

                                        if (dataSet.Tables[table.TableName].Rows[k][column.ColumnName] == DBNull.Value)
                                        {
                                            dataValue.Append(translation.delimiter);
                                        }

                                        else
                                        {
                                            dtColumnValue = System.Convert.ToDateTime(dataSet.Tables[table.TableName].Rows[k][column.ColumnName]);
                                            dataValue.Append(dtColumnValue.ToString(column.DateTimeFormat));
                                        }

                                        break;
                                    case "System.Decimal":
                                        if (column.ImpliedDecimalAt >= 0)
                                        {
                                            decColumnValue = System.Convert.ToDecimal(dataSet.Tables[table.TableName].Rows[k][column.ColumnName]);
                                            columnString = decColumnValue.ToString("f" + column.ImpliedDecimalAt.ToString()).ToString();
                                            decimalPosition = columnString.LastIndexOf(".");
                                            if (decimalPosition >= 0)
                                            {
                                                dataValue.Append(columnString.Remove(decimalPosition, 1));
                                                break;
                                            }
                                            else
                                            {
                                                dataValue.Append(columnString);
                                                break;
                                            }
                                        }
                                        else
                                        {
                                            decColumnValue = System.Convert.ToDecimal(dataSet.Tables[table.TableName].Rows[k][column.ColumnName]);
                                            dataValue.Append(decColumnValue.ToString());
                                            break;
                                        }
                                    // Other types follow the same quoting rule as strings.
                                    default:
                                        if (dataSet.Tables[table.TableName].Rows[k][column.ColumnName].ToString().Contains(translation.delimiter))
                                        {
                                            dataValue.Append("\"");
                                        }
                                        dataValue.Append(dataSet.Tables[table.TableName].Rows[k][column.ColumnName].ToString());
                                        if (dataSet.Tables[table.TableName].Rows[k][column.ColumnName].ToString().Contains(translation.delimiter))
                                        {
                                            dataValue.Append("\"");
                                        }
                                        break;
                                }

                                // Example with three columns: the values of columns 1 and 2 get a
                                // trailing delimiter and column 3 does not, giving "a,b,c".
                                if (x < table.Columns.Count)
                                {
                                    dataValue.Append(translation.delimiter);
                                }

                            }
                            else
                            {
                                dataValue.Append(translation.delimiter);
                            }

                            char[] dataValueChars = new char[dataValue.Length];
                            dataValue.CopyTo(0, dataValueChars, 0, dataValue.Length);
                            outputFileBuffer.Append(dataValueChars);
                            dataValueChars = null;
                            x = x + 1;
                        }
                        // An empty lineTerminator falls back to the platform newline; otherwise
                        // the terminator is written alone, with no newline added.
                        if (translation.lineTerminator == string.Empty)
                        {
                            outputFileBuffer.Append(System.Environment.NewLine);
                        }
                        else
                        {
                            outputFileBuffer.Append(translation.lineTerminator);
                        }
                    }
                }
                dataValue = null;
            }

            // The buffer is written in 1024-character chunks copied out of the StringBuilder.
            // Example: 2500 characters are written as 1024, then 1024, then a final 452-character
            // array sized to the remainder.
            bufferSize = 1024;

            // Passing false for append overwrites any existing file, and Encoding.UTF8 writes a
            // byte order mark at the start of the file.
            using (StreamWriter writer = new StreamWriter(filedest, false, System.Text.Encoding.UTF8, bufferSize))
            {
                char[] charBuffer = new char[bufferSize];

                int sbLen = 0;
                while (sbLen < outputFileBuffer.Length)
                {
                    // Full chunks reuse charBuffer; the last partial chunk needs a new exactly
                    // sized array because Write(char[]) writes the whole array.
                    if ((sbLen + bufferSize) <= outputFileBuffer.Length)
                    {
                        outputFileBuffer.CopyTo(sbLen, charBuffer, 0, bufferSize);
                        writer.Write(charBuffer);
                        sbLen += bufferSize;
                    }
                    else
                    {
                        Int32 cBuffLen = outputFileBuffer.Length - sbLen;
                        charBuffer = new char[cBuffLen];
                        outputFileBuffer.CopyTo(sbLen, charBuffer, 0, cBuffLen);
                        writer.Write(charBuffer);
                        sbLen += cBuffLen;
                    }
                }

                writer.Flush();
                writer.Close();
                writer.Dispose();
                outputFileBuffer.Clear();
                outputFileBuffer = null;
                GC.Collect();
            }

        }

        /// <summary>
        /// Generic insert path: one parameterized INSERT per row, all under a single transaction on
        /// the given connection, committed after every table is processed. Works for any provider
        /// DataAccess supports, and for SQL Server it also switches IDENTITY_INSERT. A closed
        /// connection is reopened first, which the bulk-copy fallback relies on.
        /// </summary>
        private void Export_ToDatabase(DataSet dataSet, IDbConnection connection, DataAccess dataAccess)
        {
            // AcceptChanges removes rows marked Deleted, whose values could not be read by
            // dataRow[colCnt] below, and marks the remaining rows Unchanged.
            dataSet.AcceptChanges();

            if (connection.State != ConnectionState.Open)
            {

                connection.Open();
            }


            // One command object is reused for every row; its parameters are cleared and rebuilt
            // for each row.
            IDbCommand cmd = dataAccess.CreateCommand();
            cmd.Connection = connection;

            IDbTransaction transaction = connection.BeginTransaction();

            cmd.Transaction = transaction;

            foreach (DataTable table in dataSet.Tables)
            {
                // The check is on the exact runtime type SqlConnection.
                if (connection.GetType() == typeof(SqlConnection))
                {
                    // the following piece of code will check to see if the table has an identity column
                    // and if the records that  will be  inserted have values which  also  exist  on  the
                    // same table.  If this is true, it will automatically set the identity insert to on
                    // otherwise it will leave it off.
                    var columnNames = (table.Columns.Cast<DataColumn>().Select(col => col.ColumnName)).ToList();

                    // Identity insert is switched on only when DTSCommon reports matching identity
                    // columns, and it is switched off again after the table's rows.
                    if (dtsCommon.TableHasMatchingIdentityColumns(transaction, table.TableName, columnNames))
                    {
                        dtsCommon.SetIdentityInsert(transaction, table.TableName, true);
                    }
                }

                StringBuilder commandString = new StringBuilder();

                commandString.Append("INSERT INTO ");

                // The table name goes through BuildStrongTableName, while column names are wrapped
                // in square brackets here. Example: columns Id and Name give "([Id], [Name])
                // Values(".
                commandString.Append(dtsCommon.BuildStrongTableName(table.TableName));

                commandString.Append(" (");

                int tableColumnCnt = 0;

                foreach (System.Data.DataColumn column in table.Columns)
                {
                    commandString.Append("[");
                    commandString.Append(column.ColumnName);
                    commandString.Append("]");
                    tableColumnCnt = tableColumnCnt + 1;
                    if (tableColumnCnt < table.Columns.Count)
                    {
                        commandString.Append(", ");
                    }
                }

                commandString.Append(") Values(");

                int returnCount = 0;

                foreach (DataRow dataRow in table.Rows)
                {
                    System.Text.StringBuilder returnValue = new System.Text.StringBuilder(40);

                    returnValue.Append(commandString.ToString());
                    cmd.Parameters.Clear();

                    Int32 colCnt;
                    for (colCnt = 0; colCnt < tableColumnCnt; colCnt++)
                    {
                        // Placeholder per provider: OleDb gets positional "?", Oracle gets ":p0",
                        // ":p1" and so on, and SqlClient gets "@p0", "@p1". The conditional binds
                        // looser than +, so the name is appended only in the non-OleDb case.
                        // Example for SqlClient with two columns: "... Values(@p0,@p1)".
                        string parameterName = (connection is OracleConnection ? "p" : "@p") + colCnt.ToString();
                        returnValue.Append(connection is OleDbConnection ? "?" : (connection is OracleConnection ? ":" : "") + parameterName);
                        // The value is taken by column position, matching the order of the column
                        // list built above. The parameter comes from the name-and-value
                        // constructor, so the provider infers its type from the value.
                        cmd.Parameters.Add(dataAccess.CreateDataParameter(parameterName, dataRow[colCnt]));
                        if (colCnt < tableColumnCnt - 1)
                        {
                            returnValue.Append(",");
                        }
                    }

                    returnValue.Append(")");

                    cmd.CommandText = returnValue.ToString();
                    try
                    {
                        cmd.ExecuteNonQuery();
                    }

                    catch (Exception sqlEx)
                    {
                        // An error message containing "when identity_insert is set to off" turns
                        // identity insert on for the table, and the loop moves on to the next row.
                        // Any other failure rolls back the whole transaction, including rows from
                        // earlier tables, and rethrows.
                        if (sqlEx.Message.ToLower().IndexOf("when identity_insert is set to off") > -1)
                        {
                            dtsCommon.SetIdentityInsert(transaction, dataRow.Table.TableName, true);
                        }
                        else
                        {
                            transaction.Rollback();
                            throw sqlEx;
                        }
                    }

                    returnCount = returnCount + 1;
                }

                // IDENTITY_INSERT is turned off after every SQL Server table, whether or not it
                // was turned on.
                if (connection.GetType() == typeof(SqlConnection))
                {
                    dtsCommon.SetIdentityInsert(transaction, table.TableName, false);
                }

            }

            // Commit happens once after all tables, so a rollback inside the loop undoes the rows
            // of every table.
            transaction.Commit();
        }

        /// <summary>
        /// SQL Server bulk path. All tables are optionally truncated and then bulk-copied under one
        /// ReadCommitted transaction named "DTSJob". If the bulk copy fails with the exact
        /// column-mapping message, everything is rolled back and the data is reloaded row by row
        /// through Export_ToDatabase.
        /// </summary>
        private void Export_ToSqlDatabase(DataSet dataSet, IDbConnection connection, string connectionString, bool truncateTablesFirst)
        {

            //we need a new Sql Bulk copy object for each table.  We have to configure all the mappings and such as well.
            SqlBulkCopy sqlBulk;
            bool blnTryAgain = false;

            // The cast throws InvalidCastException for any connection that is not a SqlConnection,
            // so only SqlClient connections may be passed here.
            SqlConnection _sqlCnn = (SqlConnection)connection;
            if (_sqlCnn.State != ConnectionState.Open)
            {
                _sqlCnn.Open();
            }

            SqlTransaction _sqlTrans;
            _sqlTrans = _sqlCnn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted, "DTSJob");
            TruncateStatus _sqlTruncate = TruncateStatus.TruncateFailed;

            try
            {

                foreach (DataTable table in dataSet.Tables)
                {

                    if (truncateTablesFirst)
                    {
                        // TRUNCATE is tried first inside the transaction. If it fails, the
                        // transaction is rolled back and a fresh one is started for a DELETE-based
                        // clear.
                        _sqlTruncate = dtsCommon.TruncateTable(_sqlCnn, table.TableName, _sqlTrans);

                        if (_sqlTruncate == TruncateStatus.TruncateFailed)
                        {
                            //There was a problem truncating.  Delete everything instead.  
                            try
                            {
                                _sqlTrans.Rollback("DTSJob");
                            }
                            catch
                            {
                            }

                            _sqlTrans = _sqlCnn.BeginTransaction("DTSJob");

                            _sqlTruncate = dtsCommon.TruncateTableUsingDelete(_sqlCnn, table.TableName, _sqlTrans);
                        }

                    }

                    // TruncateFailed here means both the truncate and the delete attempt failed,
                    // so the transaction is rolled back and the export stops.
                    if (truncateTablesFirst && _sqlTruncate == TruncateStatus.TruncateFailed)
                    {
                        //Yet another roll back here.  We failed on our first, then second attempt.  Roll back and again and throw an exception.
                        try
                        {
                            _sqlTrans.Rollback("DTSJob");
                        }
                        catch
                        {
                        }

                        throw new SystemException("DTS Could not truncate table " + table.TableName + ". Transaction has been rolled back.");
                    }

                    // A new SqlBulkCopy is built for each table and tied to the current
                    // transaction, with its column mappings set up by DTSCommon.
                    sqlBulk = dtsCommon.BuildSqlBulkCopy(table, _sqlCnn, _sqlTrans);

                    // The timeout is in seconds, so a single table's copy may run for up to two
                    // hours.
                    sqlBulk.BulkCopyTimeout = 7200;
                    try
                    {
                        sqlBulk.WriteToServer(table);
                    }

                    catch (Exception sqlEx)
                    {
                        // The mapping list is added to the error so a case mismatch between source
                        // and destination names can be spotted.
                        StringBuilder errorMessage = new StringBuilder("Mapping Error with table " + table.TableName + System.Environment.NewLine + ".  Please note Column Mappings are CASE SENSITIVE on the SOURCE and DESTINATION side.");

                        foreach (SqlBulkCopyColumnMapping mapping in sqlBulk.ColumnMappings)
                        {
                            errorMessage.AppendLine(mapping.SourceColumn + " maps to " + mapping.DestinationColumn);
                        }

                        string fullMessage = errorMessage.ToString();

                        throw new Exception(sqlEx.Message + System.Environment.NewLine + fullMessage);
                    }
                }

                _sqlTrans.Commit();
            }
            catch (Exception sqlEx)
            {
                // Rollback errors are swallowed so the original exception is the one handled
                // below.
                try
                {
                    _sqlTrans.Rollback("DTSJob");
                }
                catch
                {
                }

                // The connection is closed here; Export_ToDatabase reopens it if the fallback
                // runs.
                connection.Close();

                #region Are all the sources mapped?
                // Only an exception whose message equals this text exactly triggers the row-by-row
                // retry; every other exception is rethrown.
                if (sqlEx.Message == "The given ColumnMapping does not match up with any column in the source or destination.")
                {
                    blnTryAgain = true;
                }
                else
                {
                    throw sqlEx;
                }
                #endregion
            }

            if (blnTryAgain)
            {
                // Truncation is done again because the rollback above undid the earlier
                // truncation.
                if (truncateTablesFirst)
                {
                    foreach (DataTable table in dataSet.Tables)
                    {
                        dtsCommon.TruncateTable(connectionString, table.TableName, ProviderType.SqlClient);
                    }
                }

                Export_ToDatabase(dataSet, connection, new DataAccess(ProviderType.SqlClient));
            }
        }

        /// <summary>
        /// Overload that loads without truncating first.
        /// </summary>
        private void Export_ToSqlDatabase(DataSet dataSet, IDbConnection connection, string connectionString)
        {
            Export_ToSqlDatabase(dataSet, connection, connectionString, false);
        }
    }
    #endregion
}
