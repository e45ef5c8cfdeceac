/*
 * LineKey records where a line sits: an optional header text, a line number, and control-record
 * and record indexes. LineKeyMap only holds a list of them. Each constructor sets a different
 * subset of these values, and the rest keep their defaults.
 */
using System.Collections.Generic;

namespace PrisaLin
{
    internal class LineKey
    {
        internal LineKey() { }
        internal LineKey(string header, int controlrecord, int record)
        {
            m_Header = header;
            m_ControlRecord = controlrecord;
            m_Record = record;
        }
        internal LineKey(int linenumber, int controlrecord, int record)
        {
            m_LineNumber = linenumber;
            m_ControlRecord = controlrecord;
            m_Record = record;
        }
        internal LineKey(string header, int linenumber, int controlrecord, int record)
        {
            m_Header = header;
            m_LineNumber = linenumber;
            m_ControlRecord = controlrecord;
            m_Record = record;
        }

        /// <summary>
        /// -1 and the empty string mean not set, so a key built from a header alone keeps
        /// LineNumber at -1.
        /// </summary>
        private string m_Header = string.Empty;
        private int m_LineNumber = -1;
        private int m_ControlRecord = -1;
        private int m_Record = -1;

        internal string Header
        {
            get { return m_Header; }
            set { m_Header = value; }
        }
        internal int LineNumber
        {
            get { return m_LineNumber; }
            set { m_LineNumber = value; }
        }
        internal int ControlRecord
        {
            get { return m_ControlRecord; }
            set { m_ControlRecord = value; }
        }
        internal int Record
        {
            get { return m_Record; }
            set { m_Record = value; }
        }
    }
    internal class LineKeyMap
    {
        /// <summary>
        /// 10 is only the starting capacity; the list still grows past it.
        /// </summary>
        private IList<LineKey> m_LineKeys = new List<LineKey>(10);
        internal IList<LineKey> LineKeys
        {
            get { return m_LineKeys; }
            set { m_LineKeys = value; }
        }
    }
}
