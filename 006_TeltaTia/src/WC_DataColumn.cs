/*
 * Holds the name, type name, maximum length and identity flag that describe one column. Each
 * setter stores the new value and then raises a property-changed notification by name through
 * WC_DataStructureBase, and every property carries WC_DataStructure(true).
 */
using System;

namespace TeltaTia
{
    public class WC_DataColumn : WC_DataStructureBase
    {

        private string mstr_ColumnName = "";
        [WC_DataStructure(true)]
        public string ColumnName
        {
            get { return mstr_ColumnName; }
            set { 
                mstr_ColumnName = value;
                this.OnPropertyChanged("ColumnName");
            }
        }

        /// <summary>
        /// The type is kept as free text, and nothing here checks it against a real type name.
        /// </summary>
        private string mstr_DataType = "";
        [WC_DataStructure(true)]
        public string DataType
        {
            get { return mstr_DataType; }
            set { mstr_DataType = value; this.OnPropertyChanged("DataType"); }
        }

        /// <summary>
        /// Starts at 0, and nothing here limits the value to a range.
        /// </summary>
        private int mint_MaxLength = 0;
        [WC_DataStructure(true)]
        public int MaxLength
        {
            get { return mint_MaxLength; }
            set { mint_MaxLength = value; this.OnPropertyChanged("MaxLength"); }
        }


        private Boolean mbol_Identity = false;
        [WC_DataStructure(true)]
        public Boolean Identity
        {
            get { return mbol_Identity; }
            set { mbol_Identity = value; this.OnPropertyChanged("Identity"); }
        }

    }
}
