/*
 * Holds one housing-category record as an Id, Name and Description, where each setter stores its
 * value first and then calls the inherited OnPropertyChanged with that property's own name.
 */
namespace TeltaTia
{
    public class WC_VertAptAssoc_HousingCategoryType : WC_DataStructureBase
    {
        #region Property Variables
        /// <summary>
        /// Defaults to 0, and both strings default to empty, so a record that was never set reads 0
        /// and empty text rather than null.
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
                // Runs on every assignment, even when the new Id equals the old one.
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
                OnPropertyChanged("Description");
            }
        }
        #endregion
    }
}
