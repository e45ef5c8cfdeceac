/*
 * Holds one entry of a lookup list of profile designations: a record ID, a short code and a full
 * description, each marked WC_DataStructure(true). Every setter assigns its backing field and then
 * calls OnPropertyChanged with the property's name.
 */
namespace TeltaTia
{
    /// <summary>
    /// Domain Entity for Profile Designations
    /// </summary>
    public class WC_VertAptAssoc_ProfileDesignation : WC_DataStructureBase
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
        string mstr_Designation = "";
        /// <summary>
        /// Short Designation (Code)
        /// </summary>
        [WC_DataStructure(true)]
        public string Designation
        {
            get { return mstr_Designation; }
            set
            {
                mstr_Designation = value;
                this.OnPropertyChanged("Designation");
            }
        }

        string mstr_Descr = "";
        /// <summary>
        /// Designation Full Description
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
