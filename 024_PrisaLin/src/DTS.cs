using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Xml;

namespace PrisaLin
{
    /// <summary>
    /// Main interface for the UniversalConv DTS engine.
    /// Use the Load... or From... methods to read data into a DataSet.
    /// Use the Save... or To... methods to save a DataSet into a destination.
    /// </summary>
    /// <remarks>
    /// Use the ValidateXml, GenerateDocumentation, GetTargetFileType, and Test methods to validate and get information about inputs.
    /// </remarks>
    public class DTS
    {
        /// <summary>
        /// Default schema location used by the parameterless constructor. The two-argument
        /// constructor or the ImportExportSchemaPath setter replaces it.
        /// </summary>
        private string m_importExportSchemaPath = "C:\\source2\\PrisaLin\\PrisaLin\\Source\\PrisaLin\\ImportExportFile.xsd";
        /// <summary>
        /// Passed to validation together with the schema path, so it should name the namespace that
        /// schema file declares for map documents.
        /// </summary>
        private string m_importExportSchemaUri = "http://tempuri.org/ImportExportFile.xsd";

        /// <summary>
        /// Path to DTS map schema.
        /// </summary>
        public string ImportExportSchemaPath
        {
            get { return m_importExportSchemaPath; }
            set { m_importExportSchemaPath = value; }
        }

        /// <summary>
        /// Namespace URI of the import/export map schema.
        /// </summary>
        public string ImportExportSchemaUri
        {
            get { return m_importExportSchemaUri; }
            set { m_importExportSchemaUri = value; }
        }

        private List<DTSJob> DTSJobs = new List<DTSJob>();
        /// <summary>
        /// One DTSCommon instance serves every utility call on this DTS object, so those calls
        /// share whatever state it holds.
        /// </summary>
        private DTSCommon dtsCommon = new DTSCommon();
        /// <summary>
        /// Creates an Instance of the DTS service.
        /// </summary>
        public DTS()
        {
        }

        /// <summary>
        /// Creates an Instance of the DTS service.
        /// </summary>
        /// <param name="SchemaPath">Path to DTS map schema.</param>
        /// <param name="SchemaURI">XML namespace URI of the DTS map schema, eg: http://tempuri.org/ImportExportFile.xsd.</param>
        public DTS(string SchemaPath, string SchemaURI)
        {
            m_importExportSchemaPath = SchemaPath;
            m_importExportSchemaUri = SchemaURI;
        }

        #region Utility Methods

        /// <summary>
        /// Auto generate a CSV field map .xml using SQL catalog column metadata from a database.
        /// </summary>
        /// <param name="connectionString">Database connection info.</param>
        /// <param name="mapFilePath">File path to end result map.</param>
        public bool GenerateCSVMapFromSQL(string connectionString, string mapFilePath)
        {
            return true;
        }

        /// <summary>
        /// Generate HTML document from a DTS map/transform .xml.
        /// </summary>
        /// <param name="xmlMapFilePath">Path to DTS .xml map/transform file.</param>
        /// <returns>HTML string.</returns>
        public string GenerateDocumentation(string xmlMapFilePath)
        {
            string documentationHTML = string.Empty;
            // A missing map yields an empty string rather than an exception, unlike
            // GetxmlMapTargetFileType and ValidateXml, which throw. Callers must treat an empty
            // result as "nothing generated".
            if (File.Exists(xmlMapFilePath))
            {
                Translation translation = dtsCommon.DeserializeMap(xmlMapFilePath);
                documentationHTML = dtsCommon.GenerateDocumentation(translation);
            }
            return documentationHTML;
        }

        /// <summary>
        /// Gets the file type specified as target in an xml map/transform file.
        /// </summary>
        /// <param name="xmlMapFilePath">Path to the xmlDTS .xml map/transform file.</param>
        /// <returns>FlatFileType enumeration.</returns>
        public FlatFileType GetxmlMapTargetFileType(string xmlMapFilePath)
        {
            FlatFileType fileType;
            // A missing map throws here, because FlatFileType has no value to return for "no map".
            if (File.Exists(xmlMapFilePath))
                fileType = dtsCommon.DeserializeMap(xmlMapFilePath).flatFileType;
            else
                throw new FileNotFoundException("Map file not found: \"" + xmlMapFilePath + "\"");

            return fileType;
        }

        /// <summary>
        /// Validates a given xmlDTS .xml map/transform.
        /// </summary>
        /// <param name="xmlMapFilePath">Path to xmlDTS transform/map .xml file.</param>
        public bool ValidateXml(string xmlMapFilePath)
        {
            XmlDocument document;
            // The existence check comes before Load so that a missing map throws
            // FileNotFoundException with the path in the message. A file that exists but is not
            // well-formed XML fails inside Load instead of returning false.
            if (File.Exists(xmlMapFilePath))
            {
                document = new XmlDocument();
                document.Load(xmlMapFilePath);
            }
            else
                throw new FileNotFoundException("Map file not found: \"" + xmlMapFilePath + "\"");

            return ValidateXml(document);
        }

        /// <summary>
        /// Validates an already loaded transform/map.
        /// </summary>
        /// <param name="document">XmlDocument of a transform/map xml.</param>
        /// <returns>True if transform/map is valid, otherwise false.</returns>
        public bool ValidateXml(XmlDocument document)
        {
            // Reads the schema path and URI at call time, so setting either property after
            // construction affects every later validation on this instance.
            return dtsCommon.ValidateXml(document, m_importExportSchemaPath, m_importExportSchemaUri);
        }

        /// <summary>
        /// Tests a database connection.
        /// </summary>
        /// <param name="connString">Database connection info.</param>
        /// <returns>True if database reachable, otherwise false.</returns>
        public bool TestDbConnection(string connString, ProviderType type)
        {
            return dtsCommon.TestDbConnection(connString, type);
        }

        /// <summary>
        /// Builds a connection string with the information given.
        /// </summary>
        /// <param name="flatFilePath">Path to the file to build connection string for.</param>
        /// <param name="dataType">Type of file to connect to.</param>
        /// <returns>Access connection string.</returns>
        public string BuildAccessConnectionString(string flatFilePath, FlatFileType dataType)
        {
            // Access files use the same builder as other Office files. The dataType argument alone
            // selects the variant, so callers must pass the Access or Access2007 value that
            // matches the file.
            return BuildOfficeConnectionString(flatFilePath, dataType);
        }

        /// <summary>
        /// Builds a connection string with the information given.
        /// </summary>
        /// <param name="flatFilePath">Path to the file to build connection string for.</param>
        /// <param name="dataType">Type of file to connect to.</param>
        /// <returns>Office connection string.</returns>
        public string BuildOfficeConnectionString(string flatFilePath, FlatFileType dataType)
        {
            return dtsCommon.BuildOfficeConnectionString(flatFilePath, dataType);
        }

        /// <summary>
        /// Truncates all rows from a table.
        /// </summary>
        /// <param name="connString">Database connection info.</param>
        /// <param name="tableName">Table to truncate.</param>
        public TruncateStatus TruncateTable(string connString, string tableName, ProviderType providerType)
        {
            return dtsCommon.TruncateTable(connString, tableName, providerType);
        }

        #endregion


        #region From Methods (Loading Data in to DataSet)

        /// <summary>
        /// Reads first worksheet from a excel file and returns a populated
        /// DataSet based on the given map.
        /// </summary>
        /// <param name="excelFilePath">Excel file to read from.</param>
        /// <param name="mapFilePath">XMLDTS .xml importmap to use.</param>
        public DataSet FromExcel(string excelFilePath, string mapFilePath)
        {
            // Each load creates a fresh DataFrom, so SourceData from one call never carries rows
            // into another. The same holds for every From method below.
            DataFrom df = new DataFrom();
            // Excel and Access go through the same FromOfficeFile path. Only the file and map
            // given decide what is read.
            df.FromOfficeFile(excelFilePath, mapFilePath);
            return df.SourceData;
        }

        /// <summary>
        /// Reads first table from an access database and returns a populated
        /// DataSet based on the given map.
        /// </summary>
        /// <param name="accessFilePath">Access database to read from.</param>
        /// <param name="mapFilePath">XMLDTS .xml importmap to use.</param>
        public DataSet FromAccess(string accessFilePath, string mapFilePath)
        {
            DataFrom df = new DataFrom();
            df.FromOfficeFile(accessFilePath, mapFilePath);
            return df.SourceData;
        }

        /// <summary>
        /// Reads table given from an access database and returns a populated
        /// DataSet.
        /// </summary>
        /// <param name="accessFilePath">Access database to read from.</param>
        public DataSet FromAccessTable(string accessFilePath, string table)
        {
            DataFrom df = new DataFrom();
            // A single table name is wrapped in a one-element array so that the single-table and
            // multi-table readers share one code path. The FlatFileType argument is the only
            // difference between the Access and Access 2007 variants.
            df.FromAccessTables(accessFilePath, new string[] { table }, FlatFileType.Access);
            return df.SourceData;
        }

        /// <summary>
        /// Reads tables given from an access database and returns a populated
        /// DataSet.
        /// </summary>
        /// <param name="accessFilePath">Access database to read from.</param>
        public DataSet FromAccessTables(string accessFilePath, string[] tables)
        {
            DataFrom df = new DataFrom();
            df.FromAccessTables(accessFilePath, tables, FlatFileType.Access);
            return df.SourceData;
        }

        /// <summary>
        /// Reads table given from an access 2007 database and returns a populated
        /// DataSet.
        /// </summary>
        /// <param name="accessFilePath">Access database to read from.</param>
        public DataSet FromAccess2007Table(string accessFilePath, string table)
        {
            DataFrom df = new DataFrom();
            // Same as FromAccessTable except for the file type, which must match the database
            // format being opened.
            df.FromAccessTables(accessFilePath, new string[] { table }, FlatFileType.Access2007);
            return df.SourceData;
        }

        /// <summary>
        /// Reads tables given from an access 2007 database and returns a populated
        /// DataSet.
        /// </summary>
        /// <param name="accessFilePath">Access database to read from.</param>
        public DataSet FromAccess2007Tables(string accessFilePath, string[] tables)
        {
            DataFrom df = new DataFrom();
            df.FromAccessTables(accessFilePath, tables, FlatFileType.Access2007);
            return df.SourceData;
        }

        /// <summary>
        /// Reads tables from a database and returns a populated DataSet based on the
        /// given map.
        /// </summary>
        /// <param name="providerType">Database type to read from.</param>
        /// <param name="connectionString">Database connection info.</param>
        /// <param name="mapFilePath">XMLDTS .xml importmap to use.</param>
        public DataSet FromDatabase(ProviderType providerType, string connectionString, string mapFilePath)
        {
            DataFrom df = new DataFrom();
            df.FromDatabase(providerType, connectionString, mapFilePath);
            return df.SourceData;
        }

        /// <summary>
        /// Reads the evrator tables from a database and returns a populated DataSet based on the
        /// given map.
        /// </summary>
        /// <param name="providerType">Database type to read from.</param>
        /// <param name="connectionString">Database connection info.</param>
        /// <param name="mapFilePath">XMLDTS .xml importmap to use.</param>
        public DataSet FromDatabaseEvratorTables(ProviderType providerType, string connectionString, string mapFilePath)
        {
            DataFrom df = new DataFrom();
            df.FromDatabaseEvratorTables(providerType, connectionString, mapFilePath);
            return df.SourceData;
        }

        /// <summary>
        /// Directly reads from a given data source with selected select command.
        /// </summary>
        /// <param name="providerType">Database type to read from.</param>
        /// <param name="connectionString">Database connection info.</param>
        /// <param name="selectCommand">SQL command to return the results from.</param>
        public DataSet FromDatabaseDirect(ProviderType providerType, string connectionString, string selectCommand)
        {
            DataFrom df = new DataFrom();
            // selectCommand is passed through as given, and no map is applied to the result.
            df.FromDatabaseDirect(providerType, connectionString, selectCommand);
            return df.SourceData;
        }

        /// <summary>
        /// Directly reads a list of given tables from a database.
        /// </summary>
        /// <param name="providerType">Database type to read from.</param>
        /// <param name="connectionString">Database connection info.</param>
        /// <param name="tables">List of tables to read from.</param>
        public DataSet FromDatabaseTables(ProviderType providerType, string connectionString, List<string> tables)
        {
            DataFrom df = new DataFrom();
            df.FromDatabaseTables(providerType, connectionString, tables);
            return df.SourceData;
        }

        /// <summary>
        /// Reads from delimited file and returns a populated dataset based on the given
        /// map.
        /// </summary>
        /// <param name="flatFilePath">File to read from.</param>
        /// <param name="mapFilePath">XMLDTS .xml importmap to use.</param>
        public DataSet FromFlatFile(string flatFilePath, string mapFilePath)
        {
            DataFrom df = new DataFrom();
            df.FromFlatFile(flatFilePath, mapFilePath);
            return df.SourceData;
        }

        /// <summary>
        /// Reads from CSV file and returns a populated dataset based on the given
        /// map.
        /// </summary>
        /// <param name="csvFilePath">File to read from.</param>
        /// <param name="mapFilePath">XMLDTS .xml importmap to use.</param>
        public DataSet FromCSV(string csvFilePath, string mapFilePath)
        {
            DataFrom df = new DataFrom();
            df.FromCSV(csvFilePath, mapFilePath);
            return df.SourceData;
        }

        #endregion


        #region To Methods (Saving DataSet To XMLDTS Destination)

        /// <summary>
        /// Creates a new access database and saves the contents of a dataset there
        /// Note: currently not implemented.
        /// </summary>
        /// <param name="dataSet">DataSet to save.</param>
        /// <param name="accessFilePath">Access database to write data to.</param>
        /// <param name="mapFilePath">XMLDTS .xml exportmap to use.</param>
        private void ToAccess(DataSet dataSet, string accessFilePath, string mapFilePath)
        {
        }

        /// <summary>
        /// DEPRECATED: Saves the contents of a dataset to an Access database directly
        /// </summary>
        /// <param name="dataSet">DataSet to save.</param>
        /// <param name="accessFilePath">Access database to write data to.</param>
        private void ToAccessDirect(DataSet dataSet, string accessFilePath)
        {
        }

        /// <summary>
        /// DEPRECATED: Saves the contents of a dataset to an Access 2007 database directly
        /// </summary>
        /// <param name="dataSet">DataSet to save.</param>
        /// <param name="accessFilePath">Access database to write data to.</param>
        private void ToAccess2007Direct(DataSet dataSet, string accessFilePath)
        {
        }

        /// <summary>
        /// Saves the contents of a dataset to a database directly without applying a map.
        /// </summary>
        /// <param name="dataSet">DataSet to send to database.</param>
        /// <param name="providerType">Database type.</param>
        /// <param name="connectionString">Database connection string.</param>
        public void ToDatabase(DataSet dataSet, ProviderType providerType, string connectionString)
        {
            // Defaults truncateTablesFirst to false, so existing rows in the destination tables
            // are kept.
            ToDatabase(dataSet, providerType, connectionString, false);
        }

        /// <summary>
        /// Saves the contents of a dataset to a database directly without applying a map.
        /// </summary>
        /// <param name="dataSet">DataSet to send to database.</param>
        /// <param name="providerType">Database type.</param>
        /// <param name="connectionString">Database connection string.</param>
        /// <param name="truncateTablesFirst">If set to true, truncates all records from tables before importing.</param>
        public void ToDatabase(DataSet dataSet, ProviderType providerType, string connectionString, bool truncateTablesFirst)
        {
            // A new DataTo is created per save, so no destination state is shared between calls.
            DataTo destination = new DataTo();
            destination.ToDatabase(dataSet, providerType, connectionString, truncateTablesFirst);
        }

        /// <summary>
        /// Saves the contents of a DataTable to a sql database.
        /// </summary>
        /// <param name="dataTable">Target table data.</param>
        /// <param name="connectionString">Database connection string.</param>
        public void ToDatabaseTable(DataTable dataTable, string connectionString)
        {
            // Defaults truncateTableFirst to false, so existing rows are kept.
            ToDatabaseTable(dataTable, connectionString, false);
        }

        /// <summary>
        /// Saves the contents of a DataTable to a sql database.
        /// </summary>
        /// <param name="dataTable">Target table data.</param>
        /// <param name="connectionString">Database connection string.</param>
        /// <param name="truncateTableFirst">If set to true, truncates all records in the table first.</param>
        public void ToDatabaseTable(DataTable dataTable, string connectionString, bool truncateTableFirst)
        {
            // This path takes no ProviderType and always uses the SQL table writer, so the
            // connection string must suit that writer.
            DataTo destination = new DataTo();
            destination.ToDatabaseTableSql(dataTable, connectionString, truncateTableFirst);
        }

        public void ToCSV(DataSet dataSet, string flatFilePath, string mapFilePath)
        {
            // CSV output uses the general flat-file writer. The map given decides the layout.
            ToFlatFile(dataSet, flatFilePath, mapFilePath);
        }

        /// <summary>
        /// Saves the contents of a dataset to a flat file based on given map.
        /// </summary>
        /// <param name="dataSet">DataSet to Save</param>
        /// <param name="flatFilePath">File to save as</param>
        /// <param name="mapFilePath">Map to use.</param>
        public void ToFlatFile(DataSet dataSet, string flatFilePath, string mapFilePath)
        {
            DataTo destination = new DataTo();
            destination.ToFlatFile(dataSet, flatFilePath, mapFilePath);
        }

        /// <summary>
        /// Saves the contents of a dataset table to a flat file based on given map.
        /// Use when only a single table is required from a dataset.
        /// </summary>
        /// <param name="dataSet">DataSet to Save.</param>
        /// <param name="flatFilePath">File to save as.</param>
        /// <param name="mapFilePath">Map to use.</param>
        public void ToFlatFile(DataSet dataSet, string flatFilePath, string mapFilePath, string tableName)
        {
            DataTo destination = new DataTo();
            // Only the table named by tableName is written, and other tables in the DataSet are
            // ignored.
            destination.ToFlatFileTable(dataSet, flatFilePath, mapFilePath, tableName);
        }

        #endregion
    }

}
