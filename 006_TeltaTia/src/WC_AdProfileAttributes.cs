/*
 * Holds extra attributes for one profile, a free-text status, a hot flag and notes, linked by
 * ProfileID. Each setter stores its value and then raises the inherited OnPropertyChanged with the
 * property's name, without validation.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_AdProfileAttributes : WC_DataStructureBase
    {
        #region "Variables"

        int mint_AdProfileAttributesID = 0;
        string mstr_Status = "";
        /// <summary>
        /// Defaults to false, so a new record is not flagged until a caller sets it.
        /// </summary>
        bool mbol_Hot = false;
        string mstr_Notes = "";
        /// <summary>
        /// Defaults to 0; nothing here checks that it names an existing profile or that there is
        /// only one attributes record per profile.
        /// </summary>
        int mint_ProfileID = 0 ;

        #endregion

        public WC_AdProfileAttributes() : base()
        { }

        #region "Properties"

        [WC_DataStructure(true)]
        public int AdProfileAttributesID
        {
            get { return mint_AdProfileAttributesID; }
            set { mint_AdProfileAttributesID = value; OnPropertyChanged(new PropertyChangedEventArgs("AdProfileAttributesID")); }
        }

        [WC_DataStructure(true)]
        public string Status
        {
            get { return mstr_Status; }
            set { mstr_Status = value; OnPropertyChanged(new PropertyChangedEventArgs("Status")); }
        }

        [WC_DataStructure(true)]
        public bool Hot
        {
            get { return mbol_Hot; }
            set { mbol_Hot = value; OnPropertyChanged(new PropertyChangedEventArgs("Hot")); }
        }

        [WC_DataStructure(true)]
        public string Notes
        {
            get { return mstr_Notes; }
            set { mstr_Notes = value; OnPropertyChanged(new PropertyChangedEventArgs("Notes")); }
        }

        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set { mint_ProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ProfileID")); }
        }
        #endregion
    }
}
