/*
 * Holds a table name, an optional select statement and the ordered list of FileStoreColumn entries
 * that FileStore keeps for each table. Both strings start empty and the column list starts empty.
 */
using System.Collections.Generic;


namespace PrisaLin
{
    internal class FileStoreTable
    {
        internal FileStoreTable() { }
        internal FileStoreTable(string tableName)
        {
            m_tableName = tableName;
        }
        private string m_tableName = string.Empty;
        private string m_selectStatement = string.Empty;
        private List<FileStoreColumn> m_columns = new List<FileStoreColumn>();
        internal string SelectStatement
        {
            get { return m_selectStatement; }
            set { m_selectStatement = value; }
        }
        internal string TableName
        {
            get { return m_tableName; }
            set { m_tableName = value; }
        }
        internal List<FileStoreColumn> Columns
        {
            get { return m_columns; }
            set { m_columns = value; }
        }
        /// <summary>
        /// Scans every column with case-sensitive equality and returns the index of the last name
        /// that matches, or -1. Unlike FileStore.TableExists, it never adds an entry.
        /// </summary>
        internal int ColumnExists(string columName)
        {
            int columnIndex = -1;
            int currentColumn = 0;
            try
            {
                if (m_columns.Count > 0)
                {
                    foreach (FileStoreColumn fileStoreColumn in m_columns)
                    {
                        if (fileStoreColumn.ColumnName == columName)
                        {
                            columnIndex = currentColumn;
                        }
                        currentColumn = currentColumn + 1;
                    }
                }
            }
            catch { }

            return columnIndex;
        }
    }
}
