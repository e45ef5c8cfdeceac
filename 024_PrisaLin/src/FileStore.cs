/*
 * Keeps an in-memory list of FileStoreTable entries and finds them by name, optionally adding one
 * that is missing. Lookups return list positions, so callers index Tables with the result.
 */
using System.Collections.Generic;

namespace PrisaLin
{
    /// <summary>
    /// FileStore contains FileStoreTable.
    /// </summary>
    internal class FileStore
    {
        public FileStore() { }
        
        private List<FileStoreTable> m_tables = new List<FileStoreTable>();

        internal List<FileStoreTable> Tables
        {
            get { return m_tables; }
            set { m_tables = value; }
        }
        internal int TableExists(string tableName)
        {
            return TableExists(tableName, false);
        }
        /// <summary>
        /// Compares names with case-sensitive equality and scans the whole list, so with duplicate
        /// names the last match wins; -1 means no match. With createIt true, a missing name is
        /// appended and Count - 1 is returned, for example 3 when it becomes the fourth table.
        /// </summary>
        internal int TableExists(string tableName, bool createIt)
        {
            int tableIndex = -1;
            int currentTable = 0;
            try
            {
                if (m_tables.Count > 0)
                {
                    foreach (FileStoreTable fileStoreTable in m_tables)
                    {
                        if (fileStoreTable.TableName == tableName)
                        {
                            tableIndex = currentTable;
                        }
                        currentTable = currentTable + 1;
                    }
                }
            }
            catch { }

            if ((tableIndex < 0) & createIt)
            {
                this.m_tables.Add(new FileStoreTable(tableName));
                tableIndex = m_tables.Count - 1;
            }

            return tableIndex;
        }
    }
}
