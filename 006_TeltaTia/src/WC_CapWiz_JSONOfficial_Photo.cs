/*
 * Holds a photo's url as a single string that starts empty; the setter stores the value and then
 * calls OnPropertyChanged with "url". WC_CapWiz_JSONOfficial creates one for each instance.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONOfficial_Photo : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_url = "";
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONOfficial_Photo()
        {

        }
        #endregion
        #region Public Functions =================================================
        public string url { get { return mstr_url; } set { mstr_url = value; OnPropertyChanged("url"); } }
        #endregion
    }
}
