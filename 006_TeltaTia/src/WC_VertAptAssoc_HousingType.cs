/*
 * Holds one housing-type record with the same three fields as the other lookup classes; each
 * property setter writes its backing field before calling the inherited OnPropertyChanged with the
 * property name.
 */
namespace TeltaTia
{
    public class WC_VertAptAssoc_HousingType : WC_DataStructureBase
    {
        #region Property Variables
        /// <summary>
        /// An unset record reports Id 0, which the setter does not distinguish from an assigned 0.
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
                // Null is stored as given; only the initializer keeps Name non-null until it is
                // first assigned.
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
                OnPropertyChanged("Description");
            }
        }
        #endregion
    }
}
