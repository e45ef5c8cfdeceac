/*
 * Holds a phone type as an integer code and a label string with no initialisers, so code starts at
 * 0 and label at null, not -1 and empty as in the similar code and label classes. Setters store
 * the value and then call OnPropertyChanged.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONPhone_Type : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private int mint_code;
         private string mstr_label;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONPhone_Type() 
        { 
        
        }
        #endregion
        #region Public Functions =================================================
        public int code { get { return mint_code; } set { mint_code = value; OnPropertyChanged("code"); } }
        public string label { get { return mstr_label; } set { mstr_label = value; OnPropertyChanged("label"); } }
        #endregion

    }
}
