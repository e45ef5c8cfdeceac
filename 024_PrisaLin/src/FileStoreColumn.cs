/*
 * Describes one column of a file-backed table: its name, its start and length within a line,
 * alignment and padding, data type, date format, implied decimal position and nullability. Columns
 * compare by Start alone, so sorting a list of them with the default comparer puts them in line
 * order.
 */
using System;

namespace PrisaLin
{
    internal class FileStoreColumn : IComparable
    {
        internal FileStoreColumn() { }
        internal FileStoreColumn(string columnName)
        {
            m_columnName = columnName;
        }
        internal FileStoreColumn(string columnName, int start, int length)
        {
            m_columnName = columnName;
            m_start = start;
            m_length = length;
        }
        /// <summary>
        /// align and paddingCharacter are stored as given, replacing the Left and single-space
        /// defaults.
        /// </summary>
        internal FileStoreColumn(string columnName, int start, int length, string align, string paddingCharacter)
        {
            m_columnName = columnName;
            m_start = start;
            m_length = length;
            m_align = align;
            m_paddingCharacter = paddingCharacter;
        }
        private string m_columnName = string.Empty;
        private int m_start;
        private int m_length;
        /// <summary>
        /// Defaults are left alignment, a single space as padding, -1 for the implied decimal,
        /// nulls allowed, and a null DataType until one is set.
        /// </summary>
        private string m_align = "Left";
        private string m_paddingCharacter = " ";
        private Type m_dataType;
        private string m_dateTimeFormat = string.Empty;
        private int m_impliedDecimalAt = -1;
        private bool mbol_AllowDbNull = true;

        /// <summary>
        /// Returns 1, -1 or 0 based on Start only. Two columns that both start at 10 compare as 0
        /// even when their names differ. Passing any object that is not a FileStoreColumn throws at
        /// the cast.
        /// </summary>
        int IComparable.CompareTo(object obj)
        {
            FileStoreColumn column = (FileStoreColumn)obj;

            if (this.Start > column.Start)
                return 1;

            if (this.Start < column.Start)
                return -1;

            return 0;
        }
        internal int ImpliedDecimalAt
        {
            get { return m_impliedDecimalAt; }
            set { m_impliedDecimalAt = value; }
        }
        internal Type DataType
        {
            get { return m_dataType; }
            set { m_dataType = value; }
        }
        internal string DateTimeFormat
        {
            get { return m_dateTimeFormat; }
            set { m_dateTimeFormat = value; }
        }
        internal string ColumnName
        {
            get { return m_columnName; }
            set { m_columnName = value; }
        }
        internal int Start
        {
            get { return m_start; }
            set { m_start = value; }
        }
        internal int Length
        {
            get { return m_length; }
            set { m_length = value; }
        }
        internal string Align
        {
            get { return m_align; }
            set { m_align = value; }
        }
        internal string PaddingCharacter
        {
            get { return m_paddingCharacter; }
            set { m_paddingCharacter = value; }
        }
        internal bool AllowDbNull
        {
            get { return mbol_AllowDbNull; }
            set { mbol_AllowDbNull = value; }
        }
    }
}
