/*
 * Holds one property-type record of Id, Name and Description, with setters that store the value
 * and then pass the property name to the inherited OnPropertyChanged.
 */
namespace TeltaTia
{
    public class WC_VertAptAssoc_PropertyType : WC_DataStructureBase
    {
        #region Property Variables
        /// <summary>
        /// Defaults to 0, and the string fields default to empty, so reading before any set never
        /// yields null.
        /// </summary>
        private int mint_Id = 0;
        private string mstr_Name = "";
        private string mstr_Description = "";
        #endregion
        #region Properties
        [WC_DataStructure(true)]
        public int Id
        {
            get
            {
                return mint_Id;
            }
            set
            {
                mint_Id = value;
                OnPropertyChanged("Id");
            }
        }
        [WC_DataStructure(true)]
        public string Name
        {
            get
            {
                return mstr_Name;
            }
            set
            {
                mstr_Name = value;
                OnPropertyChanged("Name");
            }
        }
        [WC_DataStructure(true)]
        public string Description
        {
            get
            {
                return mstr_Description;
            }
            set
            {
                mstr_Description = value;
                // Raised on every set, including assignments of an unchanged or null Description.
                OnPropertyChanged("Description");
            }
        }
        #endregion
    }
}
