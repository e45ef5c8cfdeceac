/*
 * Maps three profile identifiers to one another under its own ID, as four integers that raise the
 * inherited OnPropertyChanged after each assignment.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_AdProfileMapping : WC_DataStructureBase
    {
        #region "Variables"

        /// <summary>
        /// All four IDs default to 0 and are set independently; the class enforces no uniqueness,
        /// no nonzero value and no relationship among them, so any consistency must be kept by the
        /// code that fills and stores it.
        /// </summary>
        int mint_ID = 0;
        int mint_CorpProfileID = 0;
        int mint_ClientProfileID = 0;
        int mint_ChamberProfileID = 0;

        #endregion

        public WC_AdProfileMapping() : base()
        { }

        #region "Properties"

        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set { mint_ID = value; OnPropertyChanged(new PropertyChangedEventArgs("ID")); }
        }

        [WC_DataStructure(true)]
        public int CorpProfileID
        {
            get { return mint_CorpProfileID; }
            set { mint_CorpProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("CorpProfileID")); }
        }

        [WC_DataStructure(true)]
        public int ClientProfileID
        {
            get { return mint_ClientProfileID; }
            set { mint_ClientProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ClientProfileID")); }
        }

        [WC_DataStructure(true)]
        public int ChamberProfileID
        {
            get { return mint_ChamberProfileID; }
            set { mint_ChamberProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ChamberProfileID")); }
        }

        #endregion
    }
}
