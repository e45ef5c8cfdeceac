/*
 * Holds a position as an integer code, label, rank and term strings, and a nested chamber. code
 * starts at -1 and the strings start empty. The chamber is created with the instance, so
 * chamber.code reads -1 on a new position. Setters store the value and then call OnPropertyChanged
 * with the property's name.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONOfficial_Position : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private int mint_code = -1;
        private string mstr_label = "";
        private string mstr_rank = "";
        /// <summary>
        /// rank and term are kept as strings, so no numeric parsing or range check happens here.
        /// </summary>
        private string mstr_term = "";
        private WC_CapWiz_JSONOfficial_Position_Chamber mobj_chamber = new WC_CapWiz_JSONOfficial_Position_Chamber();
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONOfficial_Position()
        {

        }
        #endregion
        #region Public Functions =================================================
        public int code { get { return mint_code; } set { mint_code = value; OnPropertyChanged("code"); } }
        public string label { get { return mstr_label; } set { mstr_label = value; OnPropertyChanged("label"); } }
        public string rank { get { return mstr_rank; } set { mstr_rank = value; OnPropertyChanged("rank"); } }
        public string term { get { return mstr_term; } set { mstr_term = value; OnPropertyChanged("term"); } }
        public WC_CapWiz_JSONOfficial_Position_Chamber chamber { get { return mobj_chamber; } set { mobj_chamber = value; OnPropertyChanged("chamber"); } }
        #endregion
    }
}
