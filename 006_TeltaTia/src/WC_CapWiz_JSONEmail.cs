/*
 * Holds one email address string, empty until set; its setter stores the value and then calls
 * OnPropertyChanged with "address". WC_CapWiz_JSONUser keeps a list of these in emails.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONEmail : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_address = "";
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONEmail()
        {

        }
        #endregion
        #region Public Functions =================================================
        public string address { get { return mstr_address; } set { mstr_address = value; OnPropertyChanged("address"); } }
        #endregion
    }
}
