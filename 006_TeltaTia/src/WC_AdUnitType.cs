/*
 * Describes one ad unit type as an ID, a short type text, a description and an inactive flag; each
 * setter stores the value and then raises the inherited OnPropertyChanged with its name.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_AdUnitType : WC_DataStructureBase
    {
        #region "Variables"

        int mint_AdUnitTypeID = 0;
        string mstr_AdUnitType = "";
        string mstr_Descr = "";
        /// <summary>
        /// Defaults to false, so a new type counts as active; the flag only stores state and
        /// removes nothing from any list by itself.
        /// </summary>
        bool mbol_Inactive = false;

        #endregion

        public WC_AdUnitType() : base()
        { }

        #region "Properties"

        [WC_DataStructure(true)]
        public int AdUnitTypeID
        {
            get { return mint_AdUnitTypeID; }
            set { mint_AdUnitTypeID = value; OnPropertyChanged(new PropertyChangedEventArgs("AdUnitTypeID")); }
        }

        [WC_DataStructure(true)]
        public string AdUnitType
        {
            get { return mstr_AdUnitType; }
            set { mstr_AdUnitType = value; OnPropertyChanged(new PropertyChangedEventArgs("AdUnitType")); }
        }

        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; OnPropertyChanged(new PropertyChangedEventArgs("Descr")); }
        }

        [WC_DataStructure(true)]
        public bool Inactive
        {
            get { return mbol_Inactive; }
            set { mbol_Inactive = value; OnPropertyChanged(new PropertyChangedEventArgs("Inactive")); }
        }

        #endregion
    }
}
