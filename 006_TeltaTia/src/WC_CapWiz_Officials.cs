/*
 * Holds an official as a flat record: an integer ID and fifteen strings covering official id,
 * title, names, party, office, district, url, description, seat id, RepType, rank, term,
 * ChamberLabel and photoUrl. Every property carries WC_DataStructure(true), and each setter stores
 * the value and then calls OnPropertyChanged with a string equal to the property's name.
 * WC_CapWiz_JSONOfficial nests level, position, chamber and photo objects, but this class holds
 * only plain values and has no list of offices.
 */
namespace TeltaTia
{
    public class WC_CapWiz_Officials : WC_DataStructureBase
    {
        #region Class Variables =================================================
         /// <summary>
         /// ID is an int starting at 0, while officialId is a separate string starting empty. The
         /// two are independent, and nothing here keeps them in step.
         /// </summary>
         private int mint_ID =0;
         private string mstr_officialId = "";
         private string mstr_title = "";
         private string mstr_first_name = "";
         private string mstr_last_name = "";
         private string mstr_party = "";
         private string mstr_office = "";
         private string mstr_district = "";
         private string mstr_url = "";
         /// <summary>
         /// All string fields start empty, so getters return non-null text until a caller assigns
         /// null.
         /// </summary>
         private string mstr_full_description = "";
         private string mstr_seat_id = "";
         /// <summary>
         /// RepType and ChamberLabel are free text: no list of allowed values or check is applied
         /// on set, so any string, including an empty one, is stored as given.
         /// </summary>
         private string mstr_RepType = "";
         private string mstr_rank = "";
         private string mstr_term = "";
         private string mstr_ChamberLabel = "";
         /// <summary>
         /// photoUrl is one string, not a nested photo object.
         /// </summary>
         private string mstr_photoUrl = "";
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_Officials()
        {

        }
        #endregion
        #region Public Functions =================================================
        /// <summary>
        /// Property names mix styles, such as first_name and officialId, and each OnPropertyChanged
        /// call uses exactly that spelling, so a rename must change both.
        /// </summary>
        [WC_DataStructure(true)]
        public int ID { get { return mint_ID; } set { mint_ID = value; OnPropertyChanged("ID"); } }
        [WC_DataStructure(true)]
        public string officialId { get { return mstr_officialId; } set { mstr_officialId = value; OnPropertyChanged("officialId"); } }
        [WC_DataStructure(true)]
        public string title { get { return mstr_title; } set { mstr_title = value; OnPropertyChanged("title"); } }
        [WC_DataStructure(true)]
        public string first_name { get { return mstr_first_name; } set { mstr_first_name = value; OnPropertyChanged("first_name"); } }
        [WC_DataStructure(true)]
        public string last_name { get { return mstr_last_name; } set { mstr_last_name = value; OnPropertyChanged("last_name"); } }
        [WC_DataStructure(true)]
        public string party { get { return mstr_party; } set { mstr_party = value; OnPropertyChanged("party"); } }
        [WC_DataStructure(true)]
        public string office { get { return mstr_office; } set { mstr_office = value; OnPropertyChanged("office"); } }
        [WC_DataStructure(true)]
        public string district { get { return mstr_district; } set { mstr_district = value; OnPropertyChanged("district"); } }
        [WC_DataStructure(true)]
        public string url { get { return mstr_url; } set { mstr_url = value; OnPropertyChanged("url"); } }
        [WC_DataStructure(true)]
        public string full_description { get { return mstr_full_description; } set { mstr_full_description = value; OnPropertyChanged("full_description"); } }
        [WC_DataStructure(true)]
        public string seat_id { get { return mstr_seat_id; } set { mstr_seat_id = value; OnPropertyChanged("seat_id"); } }
        [WC_DataStructure(true)]
        public string RepType { get { return mstr_RepType; } set { mstr_RepType = value; OnPropertyChanged("RepType"); } }
        [WC_DataStructure(true)]
        public string rank { get { return mstr_rank; } set { mstr_rank = value; OnPropertyChanged("rank"); } }
        [WC_DataStructure(true)]
        public string term { get { return mstr_term; } set { mstr_term = value; OnPropertyChanged("term"); } }
        [WC_DataStructure(true)]
        public string ChamberLabel { get { return mstr_ChamberLabel; } set { mstr_ChamberLabel = value; OnPropertyChanged("ChamberLabel"); } }
        [WC_DataStructure(true)]
        public string photoUrl { get { return mstr_photoUrl; } set { mstr_photoUrl = value; OnPropertyChanged("photoUrl"); } }
        #endregion
    }
}
