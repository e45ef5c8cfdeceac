/*
 * Holds an official's record: an id string; name, email, party, seat, state, title, url and
 * description strings; nested objects for level, photo and position; and a list of offices. Every
 * nested object and the list are created with the instance, so chained reads such as
 * position.chamber.label work on a new instance and return empty text. Setters store the value and
 * then call OnPropertyChanged with the property's name. WC_CapWiz_JSONUser keeps a list of these
 * in officials.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_CapWiz_JSONOfficial : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_emailAddress = "";
        private string mstr_firstName = "";
        private string mstr_lastName = "";
        /// <summary>
        /// Because of eager construction, level.code reads -1 and level.label reads empty until
        /// real values are assigned, since WC_CapWiz_JSONOfficial_Level initialises its fields that
        /// way.
        /// </summary>
        private WC_CapWiz_JSONOfficial_Level mobj_level = new WC_CapWiz_JSONOfficial_Level();
        private string mstr_party = "";
        private WC_CapWiz_JSONOfficial_Photo mobj_photo = new WC_CapWiz_JSONOfficial_Photo();
        private string mstr_seatId = "";
        private string mstr_state = "";
        private string mstr_title = "";
        private string mstr_url = "";
        private string mstr_fullDescription = "";
        /// <summary>
        /// Starts as an empty list. Adding offices through the getter changes this list in place
        /// and does not call OnPropertyChanged, which only the setter does.
        /// </summary>
        private List<WC_CapWiz_JSONOfficial_Office> mobj_offices = new List<WC_CapWiz_JSONOfficial_Office>();
        private WC_CapWiz_JSONOfficial_Position mobj_position = new WC_CapWiz_JSONOfficial_Position();
        /// <summary>
        /// id is a string here, unlike the integer id of WC_CapWiz_JSONUser and
        /// WC_CapWiz_JSONHonorific.
        /// </summary>
        private string mstr_id = "";
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONOfficial()
        {

        }
        #endregion
        #region Public Functions =================================================
        public string id { get { return mstr_id; } set { mstr_id = value; OnPropertyChanged("id"); } }
        public WC_CapWiz_JSONOfficial_Position position { get { return mobj_position; } set { mobj_position = value; OnPropertyChanged("position"); } }
        public List<WC_CapWiz_JSONOfficial_Office> offices { get { return mobj_offices; } set { mobj_offices = value; OnPropertyChanged("offices"); } }
        public string fullDescription { get { return mstr_fullDescription; } set { mstr_fullDescription = value; OnPropertyChanged("fullDescription"); } }
        public string seatId { get { return mstr_seatId; } set { mstr_seatId = value; OnPropertyChanged("seatId"); } }
        public string state { get { return mstr_state; } set { mstr_state = value; OnPropertyChanged("state"); } }
        public string title { get { return mstr_title; } set { mstr_title = value; OnPropertyChanged("title"); } }
        public string url { get { return mstr_url; } set { mstr_url = value; OnPropertyChanged("url"); } }
        public string emailAddress { get { return mstr_emailAddress; } set { mstr_emailAddress = value; OnPropertyChanged("emailAddress"); } }
        public string firstName { get { return mstr_firstName; } set { mstr_firstName = value; OnPropertyChanged("firstName"); } }
        public string lastName { get { return mstr_lastName; } set { mstr_lastName = value; OnPropertyChanged("lastName"); } }
        public string party { get { return mstr_party; } set { mstr_party = value; OnPropertyChanged("party"); } }
        public WC_CapWiz_JSONOfficial_Photo photo { get { return mobj_photo; } set { mobj_photo = value; OnPropertyChanged("photo"); } }
        public WC_CapWiz_JSONOfficial_Level level { get { return mobj_level; } set { mobj_level = value; OnPropertyChanged("level"); } }
        #endregion
    }
}
