/*
 * Holds a publication label string with no initialiser, so it reads null until set; the setter
 * stores the value and then calls OnPropertyChanged with "label".
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONSubscription_Publication : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_label;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONSubscription_Publication() 
        {

        }
        #endregion
        #region Public Functions =================================================

        public string label { get { return mstr_label; } set { mstr_label = value; OnPropertyChanged("label"); } }


        #endregion
    }
}
