/*
 * Holds a subscription status as an integer code starting at -1 and a label that starts null
 * because it has no initialiser. Each setter stores the value and then calls OnPropertyChanged
 * with the property's name.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONSubscription_Status : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private int mint_code = -1;
        private string mstr_label;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONSubscription_Status() 
        {
        
        }

        #endregion
        #region Public Functions =================================================
        public int code { get { return mint_code; } set { mint_code = value; OnPropertyChanged("code"); } }
        public string label { get { return mstr_label; } set { mstr_label = value; OnPropertyChanged("label"); } }
        #endregion

    }
}
