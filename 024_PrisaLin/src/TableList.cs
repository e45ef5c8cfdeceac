/*
 * Pairs a table name with one DataRow. Both are null under the parameterless constructor until
 * they are set through the properties.
 */
using System.Data;

namespace PrisaLin
{
    internal class TableList
    {
        internal TableList() { }
        internal TableList(string tableName, DataRow dataRow)
        {
            m_TableName = tableName;
            m_dataRow = dataRow;
        }
        private string m_TableName;
        private DataRow m_dataRow;

        internal DataRow dataRow
        {
            get { return m_dataRow; }
            set { m_dataRow = value; }
        }
        internal string TableName
        {
            get { return m_TableName; }
            set { m_TableName = value; }
        }
    }
}
