/*
 * Holds one entry of a lookup list of associations: a record ID, a short code and a full
 * description, each marked WC_DataStructure(true). Every setter assigns its backing field and then
 * calls OnPropertyChanged with the property's name.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// Domain Entity for OtherAssociation (Dictionary)
    /// </summary>
    public class WC_VertAptAssoc_OtherAssociation : WC_DataStructureBase
    {
        /// <summary>
        /// Starts at zero until a record ID is assigned.
        /// </summary>
        int mint_ID = 0;
        /// <summary>
        /// Record ID
        /// </summary>
        [WC_DataStructure(true)]
        public int ID
        {
            get
            {
                return mint_ID;
            }
            set
            {
                mint_ID = value;
                this.OnPropertyChanged("ID");
            }

        }

        /// <summary>
        /// Code and description start empty and are set independently; nothing here requires either
        /// to be filled or unique.
        /// </summary>
        string mstr_Association = "";
        /// <summary>
        /// Short Association (Code)
        /// </summary>
        [WC_DataStructure(true)]
        public string Association
        {
            get { return mstr_Association; }
            set
            {
                mstr_Association = value;
                this.OnPropertyChanged("Association");
            }
        }

        string mstr_Descr = "";
        /// <summary>
        /// Association Full Description
        /// </summary>
        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return mstr_Descr;
            }
            set
            {
               mstr_Descr = value;
                this.OnPropertyChanged("Descr");
            }
        }
    }
}
