/*
 * Holds one property-class record as Id, Name and Description, and each setter updates its field
 * first, so the OnPropertyChanged call that follows happens after the getter already returns the
 * new value.
 */
namespace TeltaTia
{
    public class WC_VertAptAssoc_PropertyClassType : WC_DataStructureBase
    {
        #region Property Variables
        /// <summary>
        /// Starts at 0; the two strings start empty rather than null.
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
                // The literal must match the property name, so renaming Name means changing this
                // string too.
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
