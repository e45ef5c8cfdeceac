/*
 * Holds a national value as a string and two lists of strings, stateLower and stateUpper, each
 * list created empty with the instance. Setters store the value and then call OnPropertyChanged
 * with the property name.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_CapWiz_JSONDistrictInfo : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_national = "";
        /// <summary>
        /// The getter hands out this same list, so items added or removed through stateLower change
        /// the instance without calling OnPropertyChanged. Only replacing the whole list calls it.
        /// </summary>
        private List<string> mobj_stateLower = new List<string>();
        private List<string> mobj_stateUpper = new List<string>();
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONDistrictInfo()
        {

        }
        #endregion
        #region Public Functions =================================================
        public string national { get { return mstr_national; } set { mstr_national = value; OnPropertyChanged("national"); } }
        public List<string> stateLower { get { return mobj_stateLower; } set { mobj_stateLower = value; OnPropertyChanged("stateLower"); } }
        public List<string> stateUpper { get { return mobj_stateUpper; } set { mobj_stateUpper = value; OnPropertyChanged("stateUpper"); } }
        #endregion
    }
}
