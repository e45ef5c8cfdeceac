/*
 * Records one field's change as text: the field name, its original and proposed values, and flags
 * marking the row as deleted, detached or added. ToString joins these into one line.
 */
using System;

namespace TeltaTia
{
    public class WC_DataRowChangedItem
    {
        /// <summary>
        /// The field name and both values always appear. Each flag is appended only when it is
        /// true. For example, an edit of Qty from 1 to 2 on an added row gives "FieldName:  Qty
        /// Original Value: 1  Proposed Value: 2  Added: True". Null strings concatenate as empty.
        /// </summary>
        public override string ToString()
        {
            
            String str = "";

            str = "FieldName:  " + this.FieldName + "  Original Value: " + this.OriginalValue + "  Proposed Value: " + this.ProposedValue;
            
            if (this.Detached)
            {
                str = str + "  Detached: " + this.Detached.ToString();
            }
            
            if (this.Deleted)
            {
                str = str + "  Deleted: " + this.Deleted.ToString();
            }
            
            if (this.Added)
            {
                str = str + "  Added: " + this.Added.ToString();
            }

            return str;
        }

        /// <summary>
        /// The values are stored as strings, so any typed value has to be converted by the caller
        /// before it is assigned.
        /// </summary>
        private string mstr_FieldName = "";
        public string FieldName
        {
            get { return mstr_FieldName; }
            set { mstr_FieldName = value; }
        }
        private string mstr_OriginalValue = "";
        public string OriginalValue
        {
            get { return mstr_OriginalValue; }
            set { mstr_OriginalValue = value; }
        }

        private string mstr_ProposedValue = "";
        public string ProposedValue
        {
            get { return mstr_ProposedValue; }
            set { mstr_ProposedValue = value; }
        }

        private Boolean mbol_Deleted = false;
        public Boolean Deleted
        {
            get { return mbol_Deleted; }
            set { mbol_Deleted = value; }
        }

        private Boolean mbol_Detached = false;
        public Boolean Detached
        {
            get { return mbol_Detached; }
            set { mbol_Detached = value; }
        }

        private Boolean mbol_Added = false;
        public Boolean Added
        {
            get { return mbol_Added; }
            set { mbol_Added = value; }
        }

    }
}
