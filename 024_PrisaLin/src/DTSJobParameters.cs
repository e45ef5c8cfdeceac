/*
 * Holds the settings for one side of a DTSJob: file and map paths, table names, connection string,
 * provider, select command, and the job parameter type that decides which of these Run reads.
 * Every string starts empty, and the table list starts empty rather than null.
 */
using System.Collections.Generic;

namespace PrisaLin
{
    public class DTSJobParameters
    {
		string m_flatFilePath = string.Empty;
		string m_mapFilePath = string.Empty;
		string m_tableName = string.Empty;
		List<string> m_tableNames = new List<string>();
		string m_connectionString = string.Empty;
      /// <summary>
      /// SqlClient is the provider used when none is set.
      /// </summary>
      ProviderType m_providerType = ProviderType.SqlClient;
      bool m_truncateTableFirst = false;
      string m_selectCommand = string.Empty;
      /// <summary>
      /// When left unset this reads as FromAccess, the first enum member.
      /// </summary>
      private DTSJobParameterType m_dtsJobParameterType;

      public string SelectCommand
      {
         get { return m_selectCommand; }
         set { m_selectCommand = value; }
      }
		public DTSJobParameterType DTSJobParameterType
      {
         get { return m_dtsJobParameterType; }
         set { m_dtsJobParameterType = value; }
      }
      
      /// <summary>
      /// The getter returns the member name. The setter hands the text to a new DTSCommon for
      /// conversion, so the spellings it accepts are whatever that converter allows.
      /// </summary>
      public string DTSJobParameterTypeAsString
      {
         get { return m_dtsJobParameterType.ToString(); }
         set { DTSCommon objDTSCommon = new DTSCommon(); m_dtsJobParameterType =objDTSCommon.GetDTSJobParameterTypeFromString(value); }
      }
      public string ConnectionString
      {
         get { return m_connectionString; }
         set { m_connectionString = value; }
      }
		public string FlatFilePath
		{
			get { return m_flatFilePath; }
			set { m_flatFilePath = value; }
		}
		public string MapFilePath
		{
			get { return m_mapFilePath; }
			set { m_mapFilePath = value; }
		}
		public ProviderType ProviderType
		{
			get { return m_providerType; }
			set { m_providerType = value; }
		}
      /// <summary>
      /// Converts through DTSCommon in the same way as DTSJobParameterTypeAsString.
      /// </summary>
      public string ProviderTypeAsString
      {
         get { return m_providerType.ToString(); }
         set { DTSCommon objDTSCommon = new DTSCommon(); m_providerType = objDTSCommon.GetProviderTypeFromString(value); }
      }
		public string TableName
		{
			get { return m_tableName; }
			set { m_tableName = value; }
		}
		public List<string> TableNames
		{
			get { return m_tableNames; }
			set { m_tableNames = value; }
		}
		public bool TruncateTableFirst
		{
			get { return m_truncateTableFirst; }
			set { m_truncateTableFirst = value; }
		}
    }
}
