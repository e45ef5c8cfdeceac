/*
 * Holds one office of an official: phone, room, street, city, state and post code strings, plus a
 * nested WC_CapWiz_JSONOfficial_OfficeType. Strings start empty and the office type is created
 * with the instance, so officeType.code reads -1 until set. Each setter stores the value and then
 * calls OnPropertyChanged with the property name.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONOfficial_Office : WC_DataStructureBase
    {
        #region Class Variables =================================================
        /// <summary>
        /// None of these strings is null on a new instance, so joining street1, street2, city and
        /// state needs no null checks unless a caller assigns null.
        /// </summary>
        private string mstr_city = "";
        private string mstr_phone = "";
        private string mstr_postCode = "";
        private string mstr_postCodePlus = "";
        private string mstr_room = "";
        private string mstr_state = "";
        private string mstr_street1 = "";
        private string mstr_street2 = "";
        /// <summary>
        /// Created here so the officeType getter is non-null on a new instance; a null passed to
        /// the setter is stored as is.
        /// </summary>
        private WC_CapWiz_JSONOfficial_OfficeType mobj_officeType = new WC_CapWiz_JSONOfficial_OfficeType();
        private WC_CapWiz_JSONOfficial_Office_Building mobj_building = new WC_CapWiz_JSONOfficial_Office_Building();
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONOfficial_Office()
        {

        }
        #endregion
        #region Public Functions =================================================
        public WC_CapWiz_JSONOfficial_OfficeType officeType { get { return mobj_officeType; } set { mobj_officeType = value; OnPropertyChanged("officeType"); } }
        public string city { get { return mstr_city; } set { mstr_city = value; OnPropertyChanged("city"); } }
        public string phone { get { return mstr_phone; } set { mstr_phone = value; OnPropertyChanged("phone"); } }
        public string postCode { get { return mstr_postCode; } set { mstr_postCode = value; OnPropertyChanged("postCode"); } }
        public string postCodePlus { get { return mstr_postCodePlus; } set { mstr_postCodePlus = value; OnPropertyChanged("postCodePlus"); } }
        public string room { get { return mstr_room; } set { mstr_room = value; OnPropertyChanged("room"); } }
        public string state { get { return mstr_state; } set { mstr_state = value; OnPropertyChanged("state"); } }
        public string street1 { get { return mstr_street1; } set { mstr_street1 = value; OnPropertyChanged("street1"); } }
        public string street2 { get { return mstr_street2; } set { mstr_street2 = value; OnPropertyChanged("street2"); } }
        #endregion
    }
}
