/*
 * Holds a name both whole and in parts (first, last, Mi, prefix, suffix), plus two more strings,
 * ReportName and ASF, as plain fields with no change notification and no base class. Nothing here
 * builds Name or ReportName from the parts or splits Name into them, so each must be set on its
 * own.
 */
namespace TeltaTia
{
    public class WC_NameObject
    {
        /// <summary>
        /// Name reads and writes mstr_SourceName, the only property whose backing field is named
        /// differently from itself.
        /// </summary>
        public string Name
        {
            get
            {
                return mstr_SourceName;
            }
            set
            {
                mstr_SourceName = value;
            }
        }
        public string FirstName
        {
            get
            {
                return mstr_FirstName;
            }
            set
            {
                mstr_FirstName = value;
            }
        }
        public string LastName
        {
            get
            {
                return mstr_LastName;
            }
            set
            {
                mstr_LastName = value;
            }
        }
        public string Mi
        {
            get
            {
                return mstr_Mi;
            }
            set
            {
                mstr_Mi = value;
            }
        }
        public string Prefix
        {
            get
            {
                return mstr_Prefix;
            }
            set
            {
                mstr_Prefix = value;
            }
        }
        public string Suffix
        {
            get
            {
                return mstr_Suffix;
            }
            set
            {
                mstr_Suffix = value;
            }
        }
        public string ReportName
        {
            get
            {
                return mstr_ReportName;
            }
            set
            {
                mstr_ReportName = value;
            }
        }
        public string ASF
        {
            get
            {
                return mstr_ASF;
            }
            set
            {
                mstr_ASF = value;
            }
        }

        /// <summary>
        /// All fields start as empty strings, so a new object returns "" rather than null for every
        /// property.
        /// </summary>
        private string mstr_SourceName = "";
        private string mstr_FirstName = "";
        private string mstr_LastName = "";
        private string mstr_Mi = "";
        private string mstr_Prefix = "";
        private string mstr_Suffix = "";
        private string mstr_ReportName = "";
        private string mstr_ASF = "";

    }
}
