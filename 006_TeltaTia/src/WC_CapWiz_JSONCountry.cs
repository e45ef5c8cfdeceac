/*
 * Holds a country as two strings, id and name, both starting empty; each setter stores the value
 * and then calls OnPropertyChanged with the matching property name. WC_CapWiz_JSONAddress creates
 * one for its country field.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONCountry : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_id = "";
        private string mstr_name = "";
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONCountry()
        {

        }
        #endregion
        #region Public Functions =================================================
        public string id { get { return mstr_id; } set { mstr_id = value; OnPropertyChanged("id"); } }
        public string name { get { return mstr_name; } set { mstr_name = value; OnPropertyChanged("name"); } }
        #endregion
    }
}
