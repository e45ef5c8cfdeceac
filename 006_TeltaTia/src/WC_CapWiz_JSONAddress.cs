/*
 * Holds a postal address: a numeric address type, text fields for the attention line, streets,
 * city, state and post code parts, and a nested WC_CapWiz_JSONCountry. Each setter stores the
 * value and then calls OnPropertyChanged with the property's name, and no attribute is applied to
 * these properties.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONAddress : WC_DataStructureBase
    {
        #region Class Variables =================================================
        /// <summary>
        /// Starts at 0, and the strings start empty, so an unset address reads as blanks rather
        /// than nulls.
        /// </summary>
        private int mint_addressTypeId = 0;
        private string mstr_attentionTo = "";
        private string mstr_city = "";
        private string mstr_postCode = "";
        private string mstr_postCodePlus = "";
        private string mstr_state = "";
        private string mstr_street1 = "";
        private string mstr_street2 = "";
        /// <summary>
        /// Built eagerly, so country is non-null on a new instance and country.id and country.name
        /// read as empty. The setter accepts null, and after that a read of country.id would throw.
        /// </summary>
        private WC_CapWiz_JSONCountry mobj_country = new WC_CapWiz_JSONCountry();
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONAddress()
        {

        }
        #endregion
        #region Public Functions =================================================
        public int addressTypeId { get { return mint_addressTypeId; } set { mint_addressTypeId = value; OnPropertyChanged("addressTypeId"); } }
        public string attentionTo { get { return mstr_attentionTo; } set { mstr_attentionTo = value; OnPropertyChanged("attentionTo"); } }
        public string city { get { return mstr_city; } set { mstr_city = value; OnPropertyChanged("city"); } }
        public string postCode { get { return mstr_postCode; } set { mstr_postCode = value; OnPropertyChanged("postCode"); } }
        public string postCodePlus { get { return mstr_postCodePlus; } set { mstr_postCodePlus = value; OnPropertyChanged("postCodePlus"); } }
        public string state { get { return mstr_state; } set { mstr_state = value; OnPropertyChanged("state"); } }
        public string street1 { get { return mstr_street1; } set { mstr_street1 = value; OnPropertyChanged("street1"); } }
        public string street2 { get { return mstr_street2; } set { mstr_street2 = value; OnPropertyChanged("street2"); } }
        public WC_CapWiz_JSONCountry country { get { return mobj_country; } set { mobj_country = value; OnPropertyChanged("country"); } }
        #endregion
    }
}
