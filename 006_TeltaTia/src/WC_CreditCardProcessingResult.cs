/*
 * Carries the outcome of one card operation back to its caller: a success flag, result text, a
 * card number key, an internal transaction ID, and a TransactionID and AuthorizationCode string.
 * Each setter stores the value and then passes a hard-coded property name string to
 * OnPropertyChanged.
 */
using System.Runtime.CompilerServices;

namespace TeltaTia
{
    /// <summary>
    /// Contains the result of a credit card authorization, sale, or refund
    /// if authorization or sale, requests data structure is one of them
    /// if refund, requests data structure is the CC_RefundRequest
    /// </summary>
    public class WC_CreditCardProcessingResult : WC_DataStructureBase
    {
        #region Fields
        /// <summary>
        /// With defaults of false, empty and zero, a fresh result reads as not succeeded until a
        /// caller sets Succeeded.
        /// </summary>
        private bool mbol_Succeeded = false;
        private string mstr_Result = "";
        private string mstr_CreditCardNumberKey = "";
        private int mint_CCTransactionID = 0;
        private string mstr_TransactionID = "";
        private string mstr_AuthorizationCode = "";
        #endregion

        #region Constructor
        public WC_CreditCardProcessingResult()
        {

        }
        #endregion

        #region Properties
        public bool Succeeded
        {
            get => mbol_Succeeded;
            set
            {
                mbol_Succeeded = value;
                // These names are string literals rather than nameof. Renaming a property here
                // means editing its string by hand, or the notification will carry the old name.
                OnPropertyChanged("Succeeded");
            }

        }
        public string Result
        {
            get => mstr_Result;
            set
            {
                mstr_Result = value;
                OnPropertyChanged("Result");
            }
        }
        /// <summary>
        /// Here this is a settable string. In WC_CreditCardTransaction the property of the same
        /// name is computed as "ccid_" plus the ID, so that value can be copied across.
        /// </summary>
        public string CreditCardNumberKey
        {
            get => mstr_CreditCardNumberKey;
            set
            {
                mstr_CreditCardNumberKey = value;
                OnPropertyChanged("CreditCardNumberKey");
            }
        }
        public int CCTransactionID
        {
            get => mint_CCTransactionID;
            set
            {
                mint_CCTransactionID = value;
                OnPropertyChanged("CCTransactionID");
            }
        }
        public string TransactionID
        {
            get => mstr_TransactionID;
            set
            {
                mstr_TransactionID = value;
                OnPropertyChanged("TransactionID");
            }
        }
        public string AuthorizationCode
        {
            get => mstr_AuthorizationCode;
            set
            {
                mstr_AuthorizationCode = value;
                OnPropertyChanged("AuthorizationCode");
            }
        }
        #endregion
    }
}
