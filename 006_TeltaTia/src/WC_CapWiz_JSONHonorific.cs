/*
 * Holds an honorific as an integer id starting at -1 and a name starting empty. WC_CapWiz_JSONUser
 * creates one eagerly for its honorific property, separate from its own integer honorificId.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONHonorific : WC_DataStructureBase
    {
        #region Class Variables =================================================

        private int mint_id = -1;
        private string mstr_name = "";
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONHonorific()
        {

        }
        #endregion
        #region Public Functions =================================================
        public int id { get { return mint_id; } set { mint_id = value; OnPropertyChanged("id"); } }
        public string name { get { return mstr_name; } set { mstr_name = value; OnPropertyChanged("name"); } }
        #endregion
    }
}
