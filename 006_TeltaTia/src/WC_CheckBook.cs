using System.Linq;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Bank checkbook record with an extra identifier used to link it to the accounting system.
    /// </summary>
    public class WC_CheckBook : WC_DataStructureBase
    {
        /// <summary>
        /// Primary Key for this object.  If this is less than 1 (invalid key), then this is a new object, and will be added to the database on next attempted save.
        /// If this is greater than 0 (valid key), then this object was loaded from the database and does exist in database already, and
        /// will be updated on save attempt.
        /// </summary>
        [WC_DataStructure(true)]
        public int CheckbookID { get { return mint_CheckbookID; } set { mint_CheckbookID = value; OnPropertyChanged(new PropertyChangedEventArgs("CheckbookID")); } }
        [WC_DataStructure(true)]
        public string CheckbookName { get { return mstr_CheckbookName; } set { mstr_CheckbookName = value; OnPropertyChanged(new PropertyChangedEventArgs("CheckbookName")); } }
        [WC_DataStructure(true)]
        public int BankID { get { return mint_BankID; } set { mint_BankID = value; OnPropertyChanged(new PropertyChangedEventArgs("BankID")); } }
        /// <summary>
        /// Kept as a string, so leading zeros and non-digit characters survive unchanged.
        /// </summary>
        [WC_DataStructure(true)]
        public string BankAccountNumber { get { return mstr_BankAccountNumber; } set { mstr_BankAccountNumber = value; OnPropertyChanged(new PropertyChangedEventArgs("BankAccountNumber")); } }
        /// <summary>
        /// This is the DBID of the checkbook for syncing with MDGP
        /// </summary>
        [WC_DataStructure(true)]
        public string MDGPCheckbookID { get { return this.mstr_MDGPCheckbookID; } set { this.mstr_MDGPCheckbookID = value; OnPropertyChanged(new PropertyChangedEventArgs("MDGPCheckbookID")); } }

        #region Class Members
        private int mint_CheckbookID = 0;
        private string mstr_CheckbookName = "";
        private int mint_BankID = 0;
        private string mstr_BankAccountNumber = "";
        private string mstr_MDGPCheckbookID = "";
        #endregion
    }
}
