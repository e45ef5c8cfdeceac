/*
 * Loads source data into one DataSet, held in m_dsSourceData and read through SourceData, from a
 * database, a CSV file, a fixed-length or delimited flat file, or an Access or Excel file. Each
 * From method reads the translation map through DTSCommon where one is used, creates a connection
 * through DataAccess or loads the file into memory, and hands them to a private Import method.
 * Every Import method replaces m_dsSourceData, so SourceData holds the result of the most recent
 * import only. The CSV, Excel and SQL Server table imports first build the target tables, keys and
 * relationships from the map and then pass each fetched table through DTSCommon.Translate. The
 * flat-file import instead collects values in a DataStore that BuildDataSet turns into tables.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.IO;
using PrisaLin.IO.Csv;

namespace PrisaLin
{
	/// <summary>
	/// A set of functions to load data into a dataset object.
	/// </summary>
	/// <remarks>
	/// The dataset object is local to the class and can be read via a class property. 
	/// </remarks>
	internal class DataFrom
	{
		/// <summary>
		/// The dataset
		/// </summary>
		private DataSet m_dsSourceData;
		/// <summary>
		/// Common fuctions
		/// </summary>
		private DTSCommon dtsCommon = new DTSCommon();

		#region Methods

		/// <summary>
		/// Load data from an external database
		/// </summary>
		/// <param name="providerType">The provider type</param>
		/// <param name="connectionString">The connection string</param>
		/// <param name="mapFilePath">The file path to the translation</param>
		internal void FromDatabase(ProviderType providerType, string connectionString, string mapFilePath)
		{
			// The connection is only created here; Import_Database opens it and closes it in a
			// finally block.
			DataAccess dataAccess = new DataAccess(providerType);
			IDbConnection connection = dataAccess.CreateConnection(connectionString);

			Translation translation = dtsCommon.DeserializeMap(mapFilePath);
			Import_Database(connection, translation, dataAccess);
		}

		/// <summary>
		/// Reads the map and passes the connection string on as text, because
		/// Import_DatabaseWithEvratorTables opens its own SqlConnection for each map record instead
		/// of taking a connection from DataAccess.
		/// </summary>
		internal void FromDatabaseEvratorTables(ProviderType providerType, string connectionString, string mapFilePath)
		{
			DataAccess dataAccess = new DataAccess(providerType);
			Translation translation = dtsCommon.DeserializeMap(mapFilePath);
			Import_DatabaseWithEvratorTables(connectionString, translation, dataAccess);
		}

		/// <summary>
		/// Load data from a CSV file
		/// </summary>
		/// <param name="csvFilePath">The file path to the CSV file</param>
		/// <param name="mapFilePath">The file path to the translation</param>
		internal void FromCSV(string csvFilePath, string mapFilePath)
		{
			// The whole file is buffered in a MemoryStream before parsing; whether the map names a
			// header column decides which CSV import runs.
			Translation translation = dtsCommon.DeserializeMap(mapFilePath);
			MemoryStream stream = dtsCommon.StreamFlatFile(csvFilePath);

			if (translation.csvHeaderColumnName == null)
			{
				// Without a header column name the stream goes straight to the stream-based
				// Import_CSV.
				Import_CSV(translation, stream);
			}
			else
			{
				// With a header column name the text is read into one string so it can be cut into
				// batches at each occurrence of that name.
				StreamReader reader = new StreamReader(stream);
				string csvFile = reader.ReadToEnd();
				reader.DiscardBufferedData();

				// Example: the text "Type,A\nx\nType,B" and the name "Type" give offsets [0, 9],
				// which Import_CSV uses as the starts of two batches.
				System.Collections.Generic.List<int> headerColumnIndexes = GetCSVHeaderRowIndexes(ref csvFile, translation.csvHeaderColumnName);
				// csvFile is passed by ref and set to null by Import_CSV once its batches are
				// parsed, which clears this variable as well.
				Import_CSV(translation, ref csvFile, headerColumnIndexes);

			}
		}

		/// <summary>
		/// Returns the start offset of every occurrence of the name, found by plain substring
		/// search, so matches inside data values count too. startIdx moves one past each match, so
		/// overlapping matches are found as well, and the loop ends when IndexOf returns -1. If the
		/// name never occurs the list is empty and no batch is parsed.
		/// </summary>
		private System.Collections.Generic.List<int> GetCSVHeaderRowIndexes(ref string csvFile, string csvHeaderRowColumnName)
		{
			int tmpIdx = 0;
			int startIdx = 0;
			System.Collections.Generic.List<int> indexes = new System.Collections.Generic.List<int>();
			while (tmpIdx > -1)
			{
				tmpIdx = csvFile.IndexOf(csvHeaderRowColumnName, startIdx);
				if (tmpIdx > -1)
				{
					indexes.Add(tmpIdx);
				}
				startIdx = tmpIdx + 1;
			}
			return indexes;
		}
		
		/// <summary>
		/// Load data from a flat file
		/// </summary>
		/// <param name="flatFilePath">The file path to the text file</param>
		/// <param name="mapFilePath">The file path to the translation</param>
		internal void FromFlatFile(string flatFilePath, string mapFilePath)
		{
			// The file is buffered here and read line by line by Import_FlatFile; the map's
			// flatFileType decides how each line is parsed.
			MemoryStream inputStream = dtsCommon.StreamFlatFile(flatFilePath);
			Translation translationFilePath = dtsCommon.DeserializeMap(mapFilePath);
			Import_FlatFile(translationFilePath, inputStream);
		}

		/// <summary>
		/// Load data from an Access database or an Excel file
		/// </summary>
		/// <param name="officeFilePath">The file path to the Access database or the Excel file</param>
		/// <param name="mapFilePath">The file path to the translation</param>
		internal void FromOfficeFile(string officeFilePath, string mapFilePath)
		{
			Translation translation = dtsCommon.DeserializeMap(mapFilePath);
			// The map, not the file, decides whether the file is read as Access tables or Excel
			// sheets; the same value picks the OleDb connection string.
			FlatFileType excelOrAccess = translation.flatFileType;
			DataAccess dataAccess = new DataAccess(ProviderType.OleDb);
			IDbConnection connection = dataAccess.CreateConnection(dtsCommon.BuildOfficeConnectionString(officeFilePath, excelOrAccess));

			// Both Access types go through the same FileStore-driven import used for external
			// databases.
			if (excelOrAccess == FlatFileType.Access || excelOrAccess == FlatFileType.Access2007)
			{
				Import_Database(connection, translation, dataAccess);
			}
			else if (excelOrAccess == FlatFileType.Excel || excelOrAccess == FlatFileType.Excel2007)
			{
				// For any other flatFileType neither branch runs, so m_dsSourceData keeps whatever
				// the previous import left there, or null if there was none.
				Import_Excel(connection, translation, dataAccess);
			}
		}
		
		/// <summary>
		/// Load data from a database strictly by SQL and the specified connection.
		/// </summary>
		/// <param name="providerType">The provider type</param>
		/// <param name="connectionString">The connection string</param>
		/// <param name="selectCommand">The SQL string</param>
		internal void FromDatabaseDirect(ProviderType providerType, string connectionString, string selectCommand)
		{
			// No map is used: the select text runs as given and its result becomes SourceData
			// untranslated.
			DataAccess dataAccess = new DataAccess(providerType);
			IDbConnection connection = dataAccess.CreateConnection(connectionString);
			Import_Direct(connection, selectCommand, dataAccess);
		}

		/// <summary>
		/// Loads each listed table whole, with no map, into one DataSet whose tables are renamed to
		/// the requested names.
		/// </summary>
		internal void FromDatabaseTables(ProviderType providerType, string connectionString, System.Collections.Generic.List<string> tableNames)
		{
			DataAccess dataAccess = new DataAccess(providerType);
			IDbConnection connection = dataAccess.CreateConnection(connectionString);
			Import_DirectTables(connection, tableNames, dataAccess);
		}

		internal void FromAccessTables(string accessFilePath, string[] tableNames, FlatFileType mappedDataType)
		{
			// The array is copied into a List because Import_DirectTables takes a List; a null
			// array throws here.
			System.Collections.Generic.List<string> listTableNames = new System.Collections.Generic.List<string>();
			foreach (string table in tableNames)
			{
				listTableNames.Add(table);
			}

			DataAccess dataAccess = new DataAccess(ProviderType.OleDb);
			// mappedDataType only selects the kind of OleDb connection string built for the file.
			IDbConnection connection = dataAccess.CreateConnection(dtsCommon.BuildOfficeConnectionString(accessFilePath, mappedDataType));
			Import_DirectTables(connection, listTableNames, dataAccess);
		}

		/// <summary>
		/// All tables share one DataSet and one open connection, and the connection is closed in
		/// the finally block whether or not a fill fails.
		/// </summary>
		private void Import_DirectTables(IDbConnection connection, System.Collections.Generic.List<string> tables, DataAccess dataAccess)
		{
			m_dsSourceData = new DataSet();

			try
			{
				connection.Open();
				foreach (string tableName in tables)
				{
					// Each name goes through BuildStrongTableName before it is concatenated into
					// SELECT *.
					IDbCommand dbCommand = dataAccess.CreateCommand("SELECT * FROM " + dtsCommon.BuildStrongTableName(tableName), connection);
					IDataAdapter dataAdapter = dataAccess.CreateDataAdapter(dbCommand);
					// Fill is given the DataSet without a table name, so the adapter uses its
					// default table mapping; CorrectTableName then runs with the requested name
					// before the next table is filled, and its returned DataSet replaces the
					// shared one.
					dataAdapter.Fill(m_dsSourceData);

					m_dsSourceData = dtsCommon.CorrectTableName(m_dsSourceData, tableName);
				}
			}
			catch (Exception ex)
			{
				throw ex;
			}
			finally
			{
				connection.Close();
			}
		}

		private void Import_Direct(IDbConnection connection, string selectCommand, DataAccess dataAccess)
		{
			// The DataSet is replaced before the connection opens, so a failed query leaves
			// SourceData empty or partly filled rather than holding the previous result.
			m_dsSourceData = new DataSet();

			try
			{
				connection.Open();
				// The adapter is built from the SQL text and the open connection; a statement
				// returning several result sets fills several tables.
				IDataAdapter dataAdapter = dataAccess.CreateDataAdapter(selectCommand, connection);
				dataAdapter.Fill(m_dsSourceData);
			}
			catch (Exception ex)
			{
				throw ex;
			}
			finally
			{
				connection.Close();
			}
		}
		
		/// <summary>
		/// Loads data from a database
		/// </summary>
		/// <param name="connection">The connection to the database</param>
		/// <param name="translation">The translation object</param>
		private void Import_Database(IDbConnection connection, Translation translation, DataAccess dataAccess)
		{
			m_dsSourceData = new DataSet();
			try
			{
				// BuildFileStore turns the map into one entry per source table, each with its own
				// SELECT statement and table name.
				FileStore fileStore = dtsCommon.BuildFileStore(translation);

				connection.Open();
				foreach (FileStoreTable fileStoreTable in fileStore.Tables)
				{
					// Each source table is filled into its own temporary DataSet, and only
					// Tables[0], the first result of that SELECT, is renamed and translated.
					DataSet dataSet = new DataSet();
					IDbCommand command = dataAccess.CreateCommand(fileStoreTable.SelectStatement, connection);
					IDataAdapter dataAdapter = dataAccess.CreateDataAdapter(command);
					dataAdapter.Fill(dataSet);
					dataSet = dtsCommon.CorrectTableName(dataSet, fileStoreTable.TableName);
					// Only the translated table is added to SourceData; the temporary DataSet is
					// disposed right after.
					m_dsSourceData.Tables.Add(dtsCommon.Translate(dataSet.Tables[0], translation));
					dataSet.Dispose();
					dataSet = null;
				}
			}
			catch (Exception ex)
			{
				throw ex;
			}
			finally
			{
				connection.Close();
			}
		}

		/// <summary>
		/// Loads CSV data using the existing header column names.
		/// </summary>
		/// <param name="translation">The translation object</param>
		/// <param name="memStream">Thte seserialized CSV data</param>
		private void Import_CSV_UsingIndex(Translation translation, MemoryStream memStream)
		{
			// Reads CSV records positionally: field i goes into the i-th column declared by the
			// record's delimited fields, with no name matching. The DataTable takes the table name
			// of the record's first delimited field, so a record with no delimited fields throws
			// at index 0.
			m_dsSourceData = new DataSet();
			CsvReader csvReader = new CsvReader(new StreamReader(memStream), translation.skipFirstElement);
			csvReader.MissingFieldAction = MissingFieldAction.ReplaceByEmpty;

			foreach (ControlRecord controlRecord in translation.controlRecord)
			{
				foreach (Record translationRecord in controlRecord.record)
				{
					DataTable dataTable = new DataTable(translationRecord.delimitedField[0].database.table);
					int columnCount = 0;

					foreach (DelimitedField delimitedField in translationRecord.delimitedField)
					{
						// Column types come from the database type name through GetTypeFromString.
						dataTable.Columns.Add(new DataColumn(delimitedField.database.column, dtsCommon.GetTypeFromString(delimitedField.database.dbType.ToString())));
						columnCount++;
					}

					int maxColumnFields = columnCount;

					// The reader is shared by every map record and never reset, and this loop runs
					// until the reader reports no more records, so rows go to the table of
					// whichever record reaches it first.
					while (csvReader.ReadNextRecord())
					{
						DataRow row = dataTable.NewRow();

						for (int fieldCount = 0; fieldCount < maxColumnFields; fieldCount++)
						{
							row[fieldCount] = csvReader[fieldCount];
						}

						dataTable.Rows.Add(row);
					}
					m_dsSourceData.Tables.Add(dataTable);
				}
			}
		}
		
		/// <summary>
		/// Loads CSV data using the first row as the header column names
		/// </summary>
		/// <param name="translation">The translation object</param>
		/// <param name="memStream">Thte seserialized CSV data</param>
		private void Import_CSV(Translation translation, MemoryStream memStream)
		{
			// A staging DataSet from BuildCSVDataSet holds one table per CSV record type; rows are
			// gathered there first and translated into the target structure afterwards.
			m_dsSourceData = new DataSet();
			DataSet dsBackup = dtsCommon.BuildCSVDataSet(translation);

			CsvReader csvReader = new CsvReader(new StreamReader(memStream), translation.skipFirstElement);
			csvReader.MissingFieldAction = MissingFieldAction.ReplaceByEmpty;

			int headerColumnIndex = -1;
			int tableIndex = -1;

			while (csvReader.ReadNextRecord())
			{
				// The header column index is looked up for each record, and a record where it
				// comes back negative is skipped.
				headerColumnIndex = csvReader.GetFieldIndex(translation.csvHeaderColumnName);
				if (headerColumnIndex >= 0)
				{
					// The value in the header column picks the staging table by name; a value that
					// names no staging table skips the record.
					tableIndex = dsBackup.Tables.IndexOf(csvReader[headerColumnIndex]);
					if (tableIndex >= 0)
					{
						DataRow drSourceTable = dsBackup.Tables[tableIndex].NewRow();
						foreach (DataColumn dcSourceTable in dsBackup.Tables[tableIndex].Columns)
						{
							// Fields are matched to staging columns by column name, then
							// NormalizeData converts the value to the column's type; a null result
							// leaves that column at its default.
							object objValue = csvReader[dcSourceTable.ColumnName];
							objValue = dtsCommon.NormalizeData(objValue, dsBackup.Tables[tableIndex].Columns[dcSourceTable.ColumnName].DataType);
							if (objValue != null)
							{
								drSourceTable[dcSourceTable.ColumnName] = objValue;
							}
						}
						dsBackup.Tables[tableIndex].Rows.Add(drSourceTable);
					}
				}
			}
			// The target structure is built only after all rows are staged, and keys and
			// relationships are added before any row is translated in.
			m_dsSourceData = dtsCommon.BuildDataSetStructure(translation);
			dtsCommon.BuildPrimaryKeys(m_dsSourceData, translation);
			dtsCommon.BuildRelationships(m_dsSourceData, translation);

			// controlRecordIndex counts control records, but recordIndex is never reset, so it
			// numbers records across the whole map: control records with 2 and 3 records pass
			// (0,0), (0,1), (1,2), (1,3), (1,4) to Translate.
			int controlRecordIndex = -1;
			int recordIndex = -1;

			foreach (ControlRecord controlRecord in translation.controlRecord)
			{
				controlRecordIndex++;
				foreach (Record record in controlRecord.record)
				{
					recordIndex++;
					// The staging table is looked up by the map record's header; a header with no
					// staging table of that name yields null here.
					DataTable dataTable = dsBackup.Tables[record.header];
					dtsCommon.Translate(dataTable, ref translation, ref m_dsSourceData, controlRecordIndex, recordIndex);
				}
			}
		}

		/// <summary>
		/// Loads CSV data split into batches at each occurrence of the header column name
		/// </summary>
		/// <param name="translation">The translation object</param>
		/// <param name="csvFile">The CSV data as text</param>
		/// <param name="headerColumnIndexes">The positions of the header column name in the CSV data</param>
		private void Import_CSV(Translation translation, ref string csvFile, System.Collections.Generic.List<int> headerColumnIndexes)
		{
			// Works in the same two phases as the stream-based Import_CSV, except that the text is
			// first cut into batches, each parsed with its own CsvReader, while staged rows from
			// all batches collect in one dsBackup.
			m_dsSourceData = new DataSet();
			DataSet dsBackup = dtsCommon.BuildCSVDataSet(translation);

			for (int headerIndex = 0; headerIndex < headerColumnIndexes.Count; headerIndex++)
			{
				// Each batch runs from one occurrence of the header name up to the next, or to the
				// end for the last. Example: offsets [0, 9] on a 15-character text give
				// Substring(0, 9) and Substring(9), which is 6 characters.
				int startIdx = headerColumnIndexes[headerIndex];
				int endIdx = headerIndex + 1;
				StringReader currCsvBatch;
				
				if (endIdx < headerColumnIndexes.Count)
				{
					int substringLength = headerColumnIndexes[endIdx] - startIdx;
					currCsvBatch = new StringReader(csvFile.Substring(startIdx, substringLength));
				}
				else
				{
					currCsvBatch = new StringReader(csvFile.Substring(startIdx));
				}

				// A new reader per batch means skipFirstElement is passed to, and acts on, every
				// batch rather than once per file.
				CsvReader csvReader = new CsvReader(currCsvBatch, translation.skipFirstElement);
				csvReader.MissingFieldAction = MissingFieldAction.ReplaceByEmpty;
				int headerColumnIndex = -1;
				int tableIndex = -1;
				while (csvReader.ReadNextRecord())
				{
					headerColumnIndex = csvReader.GetFieldIndex(translation.csvHeaderColumnName);
					if (headerColumnIndex >= 0)
					{
						tableIndex = dsBackup.Tables.IndexOf(csvReader[headerColumnIndex]);
						if (tableIndex >= 0)
						{
							DataRow drSourceTable = dsBackup.Tables[tableIndex].NewRow();
							foreach (DataColumn dcSourceTable in dsBackup.Tables[tableIndex].Columns)
							{
								object objValue = csvReader[dcSourceTable.ColumnName];
								objValue = dtsCommon.NormalizeData(objValue, dsBackup.Tables[tableIndex].Columns[dcSourceTable.ColumnName].DataType);
								if (objValue != null)
								{
									drSourceTable[dcSourceTable.ColumnName] = objValue;
								}
							}
							dsBackup.Tables[tableIndex].Rows.Add(drSourceTable);
						}
					}
				}
			}
			// Clears the caller's string through the ref parameter once all batches are parsed.
			csvFile = null;

			m_dsSourceData = dtsCommon.BuildDataSetStructure(translation);
			dtsCommon.BuildPrimaryKeys(m_dsSourceData, translation);
			dtsCommon.BuildRelationships(m_dsSourceData, translation);

			// As in the stream-based import, recordIndex keeps counting across control records
			// while controlRecordIndex counts control records.
			int controlRecordIndex = -1;
			int recordIndex = -1;

			foreach (ControlRecord controlRecord in translation.controlRecord)
			{
				controlRecordIndex++;
				foreach (Record record in controlRecord.record)
				{
					recordIndex++;
					DataTable dataTable = dsBackup.Tables[record.header];
					dtsCommon.Translate(dataTable, ref translation, ref m_dsSourceData, controlRecordIndex, recordIndex);
				}
			}
		}
		
		/// <summary>
		/// Loads flat file data
		/// </summary>
		/// <param name="translation">The translation object</param>
		/// <param name="memStream">Thte seserialized flat file data</param>
		private void Import_FlatFile(Translation translation, MemoryStream memStream)
		{
			// Lines are collected into a DataStore of tables, records and elements, which
			// BuildDataSet converts at the end. Only FixedLength, FixedLengthNoHeader and
			// Delimited are read; any other type leaves SourceData as this empty DataSet.
			m_dsSourceData = new DataSet();
			LineKeyMap lineKeyMap = new LineKeyMap();

			// Adds one LineKey per map record in map order, with the record index reset for each
			// control record. Example: control record 0 with records H1 and H2 and control record
			// 1 with D1 give keys at positions 0, 1 and 2 carrying indexes (0,0), (0,1) and (1,0).
			int controlRecordCount = 0;
			foreach (ControlRecord controlRecord in translation.controlRecord)
			{
				int recordCount = 0;
				foreach (Record record in controlRecord.record)
				{
					lineKeyMap.LineKeys.Add(
						new LineKey(
							record.header,
							record.lineNumber,
							controlRecordCount,
							recordCount
							)
						);

					recordCount++;
				}
				controlRecordCount++;
			}

			if (translation.flatFileType == FlatFileType.FixedLength || translation.flatFileType == FlatFileType.FixedLengthNoHeader || translation.flatFileType == FlatFileType.Delimited)
			{
				DataStore dataStore = new DataStore();
				StreamReader _reader = new StreamReader(memStream);
				string textLine = string.Empty;
				// lineCount counts physical lines read, skipped ones included, and is the record
				// index used by the no-header and delimited paths.
				int lineCount = 0;
				while ((textLine = _reader.ReadLine()) != null)
				{
					int lineCount2 = 0;
					int lineArray = -1;
					bool skipLine = true;
					// With no header every line is parsed with the first LineKey, so only the
					// map's first record layout is used.
					if (translation.flatFileType == FlatFileType.FixedLengthNoHeader)
					{
						lineArray = 0;
						skipLine = false;
					}
					if (translation.flatFileType == FlatFileType.FixedLength)
					{
						// Every key is tested and the loop does not stop at a match, so when
						// several headers are prefixes of the line the last matching key in map
						// order wins. Example: keys "H" then "HD" and the line "HD01" select "HD";
						// a line matching no header is skipped.
						foreach (LineKey lineKey in lineKeyMap.LineKeys)
						{
							if (textLine.StartsWith(lineKey.Header))
							{
								lineArray = lineCount2;
							}
							lineCount2++;
						}
						if (lineArray < 0)
						{
							skipLine = true;
						}
						else
						{
							skipLine = false;
						}
					}
					if (translation.flatFileType == FlatFileType.Delimited)
					{
						// Delimited lines always use the first LineKey; only the very first line
						// is skipped, and only when skipFirstElement is set.
						lineArray = 0;
						if (translation.skipFirstElement && lineCount == 0)
						{
							skipLine = true;
						}
						else
						{
							skipLine = false;
						}
					}
					if (!skipLine)
					{
						// tableNameIndex lives outside the try so the error handler knows which
						// table was being filled when the line failed.
						int tableNameIndex = 0;
						try
						{
							int controlRecord = lineKeyMap.LineKeys[lineArray].ControlRecord;
							int record = lineKeyMap.LineKeys[lineArray].Record;
							// lineCountAdjustment starts at 0 for every line and serves as the
							// target record index only on the FixedLength path.
							int lineCountAdjustment = 0;

							// Treat the map as flat, ignore the header value
							if (translation.flatFileType == FlatFileType.FixedLengthNoHeader)
							{
								foreach (FixedLengthField fixedLengthField in translation.controlRecord[controlRecord].record[record].fixedLengthField)
								{
									// Tables are keyed by each field's database table name, so the
									// fields of one line may go to several tables.
									tableNameIndex = dataStore.TableExists(fixedLengthField.database.table);
									if (tableNameIndex < 0)
									{
										dataStore.DataStoreTables.Add(new DataStoreTable(fixedLengthField.database.table));
										tableNameIndex = dataStore.DataStoreTables.Count - 1;
										dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber = controlRecord;
										lineCountAdjustment = 0;
									}
									if (dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber < controlRecord)
									{
										dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber = controlRecord;
										lineCountAdjustment += 1;
									}
									// A record is appended only when the table holds exactly
									// lineCount records, which keeps record n in step with line n;
									// if the count differs, indexing by lineCount below can throw,
									// which goes to the line error handling.
									if (dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Count == lineCount)
									{
										dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Add(new DataStoreRecord());
									}
									DataStoreElement dataStoreElement = new DataStoreElement(fixedLengthField.database.column, fixedLengthField.database.dbType, fixedLengthField.database.fieldLength);
									// file.start is 1-based. Example: start 5 and length 3 on
									// "ABCD123XYZ" give Substring(4, 3) = "123"; a line too short
									// for the field throws and goes to the line error handling.
									dataStoreElement.DataValue = textLine.Substring(fixedLengthField.file.start - 1, fixedLengthField.file.length).Trim();
									dataStoreElement.DataType = dtsCommon.GetTypeFromString(fixedLengthField.file.dataType);
									dataStoreElement.DateTimeFormat = fixedLengthField.file.dateTimeFormat;
									dataStoreElement.DbDateTimeFormat = fixedLengthField.database.dateTimeFormat;
									dataStoreElement.AllowDbNull = fixedLengthField.database.allowDbNull;
									dataStoreElement.dbType = fixedLengthField.database.dbType;
									dataStoreElement.Align = fixedLengthField.file.align;
									dataStoreElement.DbImpliedDecimalAt = fixedLengthField.database.dbImpliedDecimalAt;
									dataStore.DataStoreTables[tableNameIndex].DataStoreRecords[lineCount].DataStoreElements.Add(dataStoreElement);
								}
							}
							if (translation.flatFileType == FlatFileType.FixedLength)
							{
								foreach (FixedLengthField fixedLengthField in translation.controlRecord[controlRecord].record[record].fixedLengthField)
								{
									tableNameIndex = dataStore.TableExists(fixedLengthField.database.table);
									if (tableNameIndex < 0)
									{
										dataStore.DataStoreTables.Add(new DataStoreTable(fixedLengthField.database.table));
										tableNameIndex = dataStore.DataStoreTables.Count - 1;
										dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber = controlRecord;
										lineCountAdjustment = 0;
									}
									// Records here are kept per table, not per line: when a table
									// first sees a later control record, lineCountAdjustment moves
									// up by one record.
									if (dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber < controlRecord)
									{
										dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber = controlRecord;
										lineCountAdjustment += 1;
									}
									// A record is appended only when the table holds exactly
									// lineCountAdjustment records.
									if (dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Count == lineCountAdjustment)
									{
										dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Add(new DataStoreRecord());
									}
									DataStoreElement dataStoreElement = new DataStoreElement(fixedLengthField.database.column, fixedLengthField.database.dbType, fixedLengthField.database.fieldLength);
									dataStoreElement.DataValue = textLine.Substring(fixedLengthField.file.start - 1, fixedLengthField.file.length).Trim();
									dataStoreElement.DataType = dtsCommon.GetTypeFromString(fixedLengthField.file.dataType);
									dataStoreElement.dbType = fixedLengthField.database.dbType;
									dataStoreElement.DateTimeFormat = fixedLengthField.file.dateTimeFormat;
									dataStoreElement.DbDateTimeFormat = fixedLengthField.database.dateTimeFormat;
									dataStoreElement.AllowDbNull = fixedLengthField.database.allowDbNull;
									dataStoreElement.Align = fixedLengthField.file.align;
									dataStoreElement.DbImpliedDecimalAt = fixedLengthField.database.dbImpliedDecimalAt;
									// If DataStore_ColumnExists finds this column already in the
									// target record, a new record is appended and used instead, so
									// a repeated line type starts a new row. Example: two detail
									// lines with the same fields both start at index 0; the second
									// finds its first column in record 0, appends record 1 and
									// puts all its fields there.
									int dse = dtsCommon.DataStore_ColumnExists(dataStore.DataStoreTables[tableNameIndex].DataStoreRecords[lineCountAdjustment].DataStoreElements, dataStoreElement.ColumnName);
									if (dse >= 0)
									{
										dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Add(new DataStoreRecord());
										lineCountAdjustment = dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Count - 1;
									}
									dataStore.DataStoreTables[tableNameIndex].DataStoreRecords[lineCountAdjustment].DataStoreElements.Add(dataStoreElement);
								}
							}
							if (translation.flatFileType == FlatFileType.Delimited)
							{
								// The map's delimiter is converted to one character and used as
								// the only split character.
								char[] splitter = Convert.ToChar(translation.delimiter).ToString().ToCharArray();
								foreach (DelimitedField delimitedField in translation.controlRecord[controlRecord].record[record].delimitedField)
								{
									tableNameIndex = dataStore.TableExists(delimitedField.database.table);
									if (tableNameIndex < 0)
									{
										dataStore.DataStoreTables.Add(new DataStoreTable(delimitedField.database.table));
										tableNameIndex = dataStore.DataStoreTables.Count - 1;
										dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber = controlRecord;
										lineCountAdjustment = 0;
									}
									if (dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber < controlRecord)
									{
										dataStore.DataStoreTables[tableNameIndex].ControlRecordNumber = controlRecord;
										lineCountAdjustment += 1;
									}
									// Records are padded up to index lineCount, so record n always
									// matches line n; with skipFirstElement, record 0 stays empty
									// for the skipped line.
									while (dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Count <= lineCount)
									{
										dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Add(new DataStoreRecord());
									}
									DataStoreElement dataStoreElement = new DataStoreElement(delimitedField.database.column, delimitedField.database.dbType, delimitedField.database.fieldLength);
									string[] textLineArray = textLine.Split(splitter);
									// file.element is a zero-based index into the split line; a
									// line with too few elements throws and goes to the line error
									// handling.
									dataStoreElement.DataValue = textLineArray[delimitedField.file.element];
									dataStoreElement.DataType = dtsCommon.GetTypeFromString(delimitedField.file.dataType);
									dataStoreElement.DateTimeFormat = delimitedField.file.dateTimeFormat;
									dataStoreElement.DbDateTimeFormat = delimitedField.database.dateTimeFormat;
									dataStoreElement.AllowDbNull = delimitedField.database.allowDbNull;
									dataStoreElement.dbType = delimitedField.database.dbType;
									dataStoreElement.Align = delimitedField.file.align;
									dataStoreElement.DbImpliedDecimalAt = delimitedField.database.dbImpliedDecimalAt;
									dataStore.DataStoreTables[tableNameIndex].DataStoreRecords[lineCount].DataStoreElements.Add(dataStoreElement);
								}
							}
						}
						catch (Exception ex)
						{
							// DiscardLine removes the last record of the table being filled when
							// the error occurred and lowers lineCount, so that after the increment
							// at the loop end the next line reuses the same index. Elements this
							// line already added to other tables stay.
							if (translation.errorHandling.OnLineError == LineErrorRecoveryAction.DiscardLine)
							{
								lineCount--;
								dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.RemoveAt(dataStore.DataStoreTables[tableNameIndex].DataStoreRecords.Count - 1);
							}
							// Fail rethrows; with any other action the line's partial data is kept
							// and reading continues.
							if (translation.errorHandling.OnLineError == LineErrorRecoveryAction.Fail)
							{
								throw ex;
							}
						}
					}
					lineCount++;
				}
				// Reached only for the three supported types; BuildDataSet turns the collected
				// store into SourceData.
				m_dsSourceData = dtsCommon.BuildDataSet(dataStore);
			}
		}
		
		/// <summary>
		/// Loads data from a data strore.
		/// </summary>
		/// <param name="connectionString">The connection string</param>
		/// <param name="translation">The translation object</param>
		private void Import_DatabaseWithEvratorTables(string connectionString, Translation translation, DataAccess dataAccess)
		{
			// Both counters are also read by the catch block to name the failing sheet; as in the
			// CSV import, tmpRecordIndex counts across control records.
			int tmpControlRecordIndex = -1;
			int tmpRecordIndex = -1;

			// The target structure, keys and relationships are built before any source table is
			// read, and each call's result replaces SourceData.
			m_dsSourceData = dtsCommon.BuildDataSetStructure(translation);
			m_dsSourceData = dtsCommon.BuildPrimaryKeys(m_dsSourceData, translation);
			m_dsSourceData = dtsCommon.BuildRelationships(m_dsSourceData, translation);

			try
			{
				foreach (ControlRecord controlRecord in translation.controlRecord)
				{
					tmpControlRecordIndex++;
					foreach (Record record in controlRecord.record)
					{
						tmpRecordIndex++;
						System.Data.DataTable dtTemp = new System.Data.DataTable(record.sheetName);
						// sheetName is used as a table name in brackets with any ] doubled.
						// Example: "A]B" becomes [A]]B].
						string strSelect = "SELECT " + dtsCommon.BuildExcelColumnNameString(record) + " FROM [" + record.sheetName.Replace("]", "]]") + "]";
						// When the map names a never-null column, rows where it is NULL are left
						// out.
						if (translation.errorHandling.ExcelNeverNullColumn.Length > 0)
						{
							strSelect += " WHERE [" + translation.errorHandling.ExcelNeverNullColumn.Replace("]", "]]") + "] is not NULL";
						}
						// Each map record gets its own SqlConnection, command and adapter, all
						// disposed by the using blocks when that record's fill ends.
						using (SqlConnection conn = new SqlConnection(connectionString))
						{
							using (SqlCommand cmd = new SqlCommand(strSelect, conn))
							{
								using (SqlDataAdapter sda = new SqlDataAdapter(cmd))
								{
									conn.Open();
									sda.Fill(dtTemp);
								}
							}
						}
						// The filled rows are translated straight into SourceData using the
						// running indexes.
						dtsCommon.Translate(dtTemp, ref translation, ref m_dsSourceData, tmpControlRecordIndex, tmpRecordIndex);
					}
				}
			}
			catch (Exception ec)
			{
				Exception ex;
				// An exception with exactly this message is replaced by one naming the sheet being
				// read when it occurred; any other exception is rethrown as is.
				if (ec.Message == "No value given for one or more required parameters.")
				{
					ex = new Exception("One or more required columns could not be found on the " + translation.controlRecord[tmpControlRecordIndex].record[tmpRecordIndex].sheetName + " sheet of the Excel file.");
				}
				else
				{
					ex = ec;
				}
				throw ex;
			}
			finally
			{
				// AcceptChanges runs even when an exception propagates, so rows already translated
				// are marked unchanged.
				m_dsSourceData.AcceptChanges();
			}
		}

		/// <summary>
		/// Loads data from a data strore.
		/// </summary>
		/// <param name="connection">The connection to the database</param>
		/// <param name="translation">The translation object</param>
		private void Import_Excel(IDbConnection connection, Translation translation, DataAccess dataAccess)
		{
			// Before any data is read, every record's expected columns are checked against its
			// sheet, and each missing name is collected once across all records.
			System.Collections.Generic.List<string> expectedTableNames = new System.Collections.Generic.List<string>();

			foreach (ControlRecord controlRecord in translation.controlRecord)
			{
				foreach (Record record in controlRecord.record)
				{
					System.Collections.Generic.List<string> missingList = dtsCommon.GetMissingColumnsFromExcel(dtsCommon.BuildListOfDistinctExcelColumnNames(record), dataAccess, connection, record.sheetName);
					foreach (string item in missingList)
					{
						if (!expectedTableNames.Contains(item))
						{
							expectedTableNames.Add(item);
						}
					}
				}
			}
			// All missing names are reported in one exception, so nothing is loaded when any is
			// absent. Example: missing "A" and "B" give "The following tables and columns could
			// not be found:  A,  B", with two spaces before each name.
			if (expectedTableNames.Count > 0)
			{
				System.Text.StringBuilder sb = new System.Text.StringBuilder();
				sb.Append("The following tables and columns could not be found: ");
				int count = 0;
				foreach (string item in expectedTableNames)
				{
					if (count > 0)
					{
						sb.Append(", ");
					}
					sb.Append(" ");
					sb.Append(item);
					count++;
				}
				throw new Exception(sb.ToString());
			}

			int TableCtr = -1;
			int RecordCtr = -1;

			// As in the other map-driven imports, structure, keys and relationships come first and
			// each result replaces SourceData.
			m_dsSourceData = dtsCommon.BuildDataSetStructure(translation);
			m_dsSourceData = dtsCommon.BuildPrimaryKeys(m_dsSourceData, translation);
			m_dsSourceData = dtsCommon.BuildRelationships(m_dsSourceData, translation);

			try
			{
				connection.Open();

				foreach (ControlRecord controlRecord in translation.controlRecord)
				{
					TableCtr++;
					foreach (Record record in controlRecord.record)
					{
						RecordCtr++;
						System.Data.DataTable dtTemp = new System.Data.DataTable(record.sheetName);
						// Sheets are addressed as [name$], the worksheet form used by the OleDb
						// Excel driver.
						string strSelect = "SELECT " + dtsCommon.BuildExcelColumnNameString(record) + " FROM [" + record.sheetName + "$]";
						if (translation.errorHandling.ExcelNeverNullColumn.Length > 0)
						{
							strSelect += " WHERE " + translation.errorHandling.ExcelNeverNullColumn + " <> NULL";
						}
						IDbCommand command = dataAccess.CreateCommand(strSelect, connection);
						// IDataAdapter.Fill only takes a DataSet, so the adapter is cast to
						// OleDbDataAdapter on the next line to fill a DataTable; this relies on
						// FromOfficeFile creating DataAccess with the OleDb provider.
						IDataAdapter dataAdapter = dataAccess.CreateDataAdapter(command);
						((OleDbDataAdapter)dataAdapter).Fill(dtTemp);
						// TableCtr counts control records and RecordCtr counts records across the
						// whole map; both go to Translate and are read by the catch block.
						dtsCommon.Translate(dtTemp, ref translation, ref m_dsSourceData, TableCtr, RecordCtr);
					}
				}
			}
			catch (Exception ec)
			{
				Exception ex;
				if (ec.Message == "No value given for one or more required parameters.")
				{
					ex = new Exception("One or more required columns could not be found on the " + translation.controlRecord[TableCtr].record[RecordCtr].sheetName + " sheet of the Excel file.");
				}
				else
				{
					ex = ec;
				}
				throw ex;
			}
			finally
			{
				// AcceptChanges and Close run whether or not the fill or translation failed.
				m_dsSourceData.AcceptChanges();
				connection.Close();
			}
		}

		#endregion

		#region Properties

		/// <summary>
		/// The dataset
		/// </summary>
		internal DataSet SourceData
		{
			// Null until an import runs; each import replaces it, and a failed import can leave it
			// partly filled.
			get { return m_dsSourceData; }
		}

		#endregion
	}
}
