/*
 * Holds a building as five strings: city, code, label and two street lines, all starting empty.
 * Unlike the level, office type and chamber classes, its code is a string, so it starts as empty
 * text rather than -1. Each setter stores the value and then calls OnPropertyChanged with the
 * property's name.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONOfficial_Office_Building : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_city = "";
        private string mstr_code = "";
        private string mstr_label = "";
        private string mstr_street1 = "";
        private string mstr_street2 = "";
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONOfficial_Office_Building()
        {

        }
        #endregion
        #region Public Functions =================================================
        public string city { get { return mstr_city; } set { mstr_city = value; OnPropertyChanged("city"); } }
        public string code { get { return mstr_code; } set { mstr_code = value; OnPropertyChanged("code"); } }
        public string label { get { return mstr_label; } set { mstr_label = value; OnPropertyChanged("label"); } }
        public string street1 { get { return mstr_street1; } set { mstr_street1 = value; OnPropertyChanged("street1"); } }
        public string street2 { get { return mstr_street2; } set { mstr_street2 = value; OnPropertyChanged("street2"); } }
        #endregion
    }
}
