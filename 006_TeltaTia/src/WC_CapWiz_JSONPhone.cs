/*
 * Holds a phone number as area code, local number, full number and country code strings, all
 * starting empty, plus a type object. Each setter stores the value and then calls
 * OnPropertyChanged with the property's name. No property derives fullNumber from the other parts;
 * each is set on its own.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONPhone : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_areaCode = "";
        private string mstr_localNumber = "";
        private string mstr_fullNumber = "";
        private string mstr_countryCode = "";
        /// <summary>
        /// Not initialised, so type is null on a new phone, unlike the nested objects of the other
        /// classes. Check for null before reading type.code or type.label.
        /// </summary>
        private WC_CapWiz_JSONPhone_Type mobj_type;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONPhone() 
        {
        
        }
        #endregion
        #region Public Functions =================================================
        public string areaCode { get { return mstr_areaCode; } set { mstr_areaCode = value; OnPropertyChanged("areaCode"); } }
        public string localNumber { get { return mstr_localNumber; } set { mstr_localNumber = value; OnPropertyChanged("localNumber"); } }
        public string fullNumber { get { return mstr_fullNumber; } set { mstr_fullNumber = value; OnPropertyChanged("fullNumber"); } }
        public string countryCode { get { return mstr_countryCode; } set { mstr_countryCode = value; OnPropertyChanged("countryCode"); } }
        public WC_CapWiz_JSONPhone_Type type { get { return mobj_type; } set { mobj_type = value; OnPropertyChanged("type"); } }
        #endregion

    }
}
