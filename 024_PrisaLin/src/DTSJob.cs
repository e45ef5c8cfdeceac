/*
 * Runs one import/export pass. A job holds two DTSJobParameters objects: one describes where the
 * data comes from and one where it goes. Run creates a fresh DTS and applies the optional schema
 * path and URI. It then loads a DataSet through the DTS method picked by the source parameter type
 * and hands that DataSet to the DTS writer picked by the destination type. Only From values work
 * as a source and only To values as a destination. A bad source type throws before anything is
 * read, and a bad destination type throws after the load has already run.
 */
using System;
using System.Data;

namespace PrisaLin
{
	public class DTSJob
	{
		/// <summary>
		/// Both parameter sets start as empty instances whose type defaults to FromAccess. A job
		/// built with the parameterless constructor therefore reaches the destination switch with
		/// FromAccess and throws there until DestinationParameters is set.
		/// </summary>
		private DTSJobParameters m_sourceParams = new DTSJobParameters();
        private DTSJobParameters m_destParams = new DTSJobParameters();

        /// <summary>
        /// Empty strings mean not set. Run copies these to the DTS only when they are not empty;
        /// otherwise the DTS schema properties are left untouched.
        /// </summary>
        private string m_schemaPath = string.Empty;
        private string m_schemaURI = string.Empty;
        private bool m_allowDev = false;
        private bool m_allowProd = false;

        /// <summary>
        /// -1 marks an ID that has not been assigned. Run never reads these IDs or the AllowDev and
        /// AllowProd flags.
        /// </summary>
        private int m_instanceID = -1;
        private int m_cagDtsJobID = -1;

        public DTSJob() { }
        /// <summary>
        /// Stores the references as given, so any later change made through those objects is seen
        /// by Run.
        /// </summary>
        public DTSJob(DTSJobParameters sourceParameters, DTSJobParameters destinationParameters)
        {
            m_sourceParams = sourceParameters;
            m_destParams = destinationParameters;
        }

        public void Run()
        {
            DTS objDTS = new DTS();
            if (m_schemaPath != string.Empty)
            {
                objDTS.ImportExportSchemaPath = m_schemaPath;
            }

            if (m_schemaURI != string.Empty)
            {
                objDTS.ImportExportSchemaUri = m_schemaURI;
            }

            DataSet objDataSet = new DataSet();
            // Each From case passes only the fields its DTS method takes. For example,
            // FromDatabaseDirect uses SelectCommand in place of a map file. The Access table-list
            // cases pass TableNames as an array, while FromDatabaseTables receives the list
            // itself.
            switch (m_sourceParams.DTSJobParameterType)
            {
                case DTSJobParameterType.FromAccess:
                    objDataSet = objDTS.FromAccess(m_sourceParams.FlatFilePath, m_sourceParams.MapFilePath);
                    break;
                case DTSJobParameterType.FromAccess2007Table:
                    objDataSet = objDTS.FromAccess2007Table(m_sourceParams.FlatFilePath, m_sourceParams.TableName);
                    break;
                case DTSJobParameterType.FromAccess2007Tables:
                    objDataSet = objDTS.FromAccess2007Tables(m_sourceParams.FlatFilePath, m_sourceParams.TableNames.ToArray());
                    break;
                case DTSJobParameterType.FromAccessTable:
                    objDataSet = objDTS.FromAccessTable(m_sourceParams.FlatFilePath, m_sourceParams.TableName);
                    break;
                case DTSJobParameterType.FromAccessTables:
                    objDataSet = objDTS.FromAccessTables(m_sourceParams.FlatFilePath, m_sourceParams.TableNames.ToArray());
                    break;
                case DTSJobParameterType.FromCSV:
                    objDataSet = objDTS.FromCSV(m_sourceParams.FlatFilePath, m_sourceParams.MapFilePath);
                    break;
                case DTSJobParameterType.FromDatabase:
                    objDataSet = objDTS.FromDatabase(m_sourceParams.ProviderType, m_sourceParams.ConnectionString, m_sourceParams.MapFilePath);
                    break;
                case DTSJobParameterType.FromDatabaseDirect:
                    objDataSet = objDTS.FromDatabaseDirect(m_sourceParams.ProviderType, m_sourceParams.ConnectionString, m_sourceParams.SelectCommand);
                    break;
                case DTSJobParameterType.FromDatabaseTables:
                    objDataSet = objDTS.FromDatabaseTables(m_sourceParams.ProviderType, m_sourceParams.ConnectionString, m_sourceParams.TableNames);
                    break;
                case DTSJobParameterType.FromExcel:
                    objDataSet = objDTS.FromExcel(m_sourceParams.FlatFilePath, m_sourceParams.MapFilePath);
                    break;
                case DTSJobParameterType.FromFlatFile:
                    objDataSet = objDTS.FromFlatFile(m_sourceParams.FlatFilePath, m_sourceParams.MapFilePath);
                    break;
                default:
					 throw new SystemException("No matching FROM action found for " +  m_sourceParams.DTSJobParameterType.ToString() + " in DTSJob!");
             }

            // This switch runs only after the source load has finished, so the whole read has
            // already happened by the time an unknown destination type is reported.
            switch (m_destParams.DTSJobParameterType)
            {
                case DTSJobParameterType.ToCSV:
                    objDTS.ToCSV(objDataSet, m_destParams.FlatFilePath, m_destParams.MapFilePath);
                    break;
                case DTSJobParameterType.ToDatabase:
                    objDTS.ToDatabase(objDataSet, m_destParams.ProviderType, m_destParams.ConnectionString, m_destParams.TruncateTableFirst);
                    break;
                // ToDatabaseTable makes exactly the same call as ToDatabase, so the destination
                // TableName is not passed along.
                case DTSJobParameterType.ToDatabaseTable:
                    objDTS.ToDatabase(objDataSet, m_destParams.ProviderType, m_destParams.ConnectionString, m_destParams.TruncateTableFirst);
                    break;
                case DTSJobParameterType.ToFlatFile:
                    objDTS.ToFlatFile(objDataSet, m_destParams.FlatFilePath, m_destParams.MapFilePath);
                    break;
                default:
					 throw new SystemException("No matching TO action found for " +  m_destParams.DTSJobParameterType.ToString() + " in DTSJob!");
            }
        }

        public int CAGDTSJobID
        {
            get { return m_cagDtsJobID; }
            set { m_cagDtsJobID = value; }
        }
        public int CAGInstanceID
        {
            get { return m_instanceID; }
            set { m_instanceID = value; }
        }
        public bool AllowDev
        {
            get { return m_allowDev; }
            set { m_allowDev = value; }
        }
        public bool AllowProd
        {
            get { return m_allowProd; }
            set { m_allowProd = value; }
        }
        public DTSJobParameters DestinationParameters
        {
            get { return m_destParams; }
            set { m_destParams = value; }
        }
        public DTSJobParameters SourceParameters
        {
            get { return m_sourceParams; }
            set { m_sourceParams = value; }
        }
        public string SchemaURI
        {
            get { return m_schemaURI; }
            set { m_schemaURI = value; }
        }
        public string SchemaPath
        {
            get { return m_schemaPath; }
            set { m_schemaPath = value; }
        }
        
    }
}
