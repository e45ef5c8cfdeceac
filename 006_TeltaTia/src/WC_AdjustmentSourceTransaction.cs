/*
 * Describes one existing transaction that an adjustment can draw on. It holds a description, a
 * type, the original amount, the amount remaining and the amount to adjust, plus identifying
 * details: code, ID, apply date, invoice number and profile. Unlike the neighbouring data classes,
 * none of its properties carries a WC_DataStructure attribute, though each setter still passes its
 * name to OnPropertyChanged. A stored card string feeds two read-only properties, and its setter
 * announces both of them along with itself.
 */
using System;


namespace TeltaTia
{
    public class WC_AdjustmentSourceTransaction : WC_DataStructureBase
    {
        private string mstr_Descr = "";
        private string mstr_TransactionType = "";
        /// <summary>
        /// The three amounts are stored independently. Nothing here keeps AmountToAdjust within
        /// AdjustedTransactionAmountRemaining or derives the remaining amount from the original.
        /// </summary>
        private double mdbl_OriginalTransactionAmount = 0;
        private double mdbl_AdjustedTransactionAmountRemaining = 0;
        private double mdbl_AmountToAdjust = 0;
        /// <summary>
        /// Holds the transaction code as a string and backs OriginalTransactionCode.
        /// </summary>
        private string mdbl_OriginalTransactionCode = "";
        private int mint_OriginalTransactionID = 0;
        /// <summary>
        /// Defaults to DateTime.Today, the local date when the object is built.
        /// </summary>
        private DateTime mdte_OriginalTransactionApplyDate = System.DateTime.Today;
        private int mint_OriginalTransactionInvoiceNum = 0;
        private int mint_OriginalTransactionProfileID = 0;
        private int mint_PaymentTypeID = 0;
        /// <summary>
        /// Starts as string.Empty, so on a new instance CreditCardTransactionID returns 0 and
        /// HasRelatedCreditCardTransaction returns false.
        /// </summary>
        private string mstr_CreditCardNum = string.Empty;
        /// <summary>
        /// A bool exposed as CreditCardType; no code here links it to the CreditCardNum string.
        /// </summary>
        private bool mbol_CreditCardType = false;

        public WC_AdjustmentSourceTransaction()
        {

        }

        public string Descr
        {
            get
            {
                return mstr_Descr;
            }
            set
            {
                mstr_Descr = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
            }
        }
        public string TransactionType
        {
            get
            {
                return mstr_TransactionType;
            }
            set
            {
                mstr_TransactionType = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TransactionType"));
            }
        }
        public int PaymentTypeID
        {
            get
            {
                return mint_PaymentTypeID;
            }
            set
            {
                mint_PaymentTypeID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentTypeID"));
            }
        }
        public double OriginalTransactionAmount
        {
            get
            {
                return mdbl_OriginalTransactionAmount;
            }
            set
            {
                mdbl_OriginalTransactionAmount = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionAmount"));
            }
        }
        public double AdjustedTransactionAmountRemaining
        {
            get
            {
                return mdbl_AdjustedTransactionAmountRemaining;
            }
            set
            {
                mdbl_AdjustedTransactionAmountRemaining = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustedTransactionAmountRemaining"));
            }
        }
        public double AmountToAdjust
        {
            get
            {
                return mdbl_AmountToAdjust;
            }
            set
            {
                mdbl_AmountToAdjust = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AmountToAdjust"));
            }
        }
        public string OriginalTransactionCode
        {
            get
            {
                return mdbl_OriginalTransactionCode;
            }
            set
            {
                mdbl_OriginalTransactionCode = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionCode"));
            }
        }
        public int OriginalTransactionID
        {
            get
            {
                return mint_OriginalTransactionID;
            }
            set
            {
                mint_OriginalTransactionID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionID"));
            }
        }
        public DateTime OriginalTransactionApplyDate
        {
            get
            {
                return mdte_OriginalTransactionApplyDate;
            }
            set
            {
                mdte_OriginalTransactionApplyDate = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionApplyDate"));
            }
        }
        public int OriginalTransactionInvoiceNum
        {
            get
            {
                return mint_OriginalTransactionInvoiceNum;
            }
            set
            {
                mint_OriginalTransactionInvoiceNum = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionInvoiceNum"));
            }
        }
        public int OriginalTransactionProfileID
        {
            get
            {
                return mint_OriginalTransactionProfileID;
            }
            set
            {
                mint_OriginalTransactionProfileID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalTransactionProfileID"));
            }
        }
        public bool CreditCardType
        {
            get
            {
                return mbol_CreditCardType;
            }
            set
            {
                mbol_CreditCardType = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditCardType"));
            }
        }
        public string CreditCardNum
        {
            get
            {
                return mstr_CreditCardNum;
            }
            set
            {
                mstr_CreditCardNum = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditCardNum"));
                // CreditCardTransactionID and HasRelatedCreditCardTransaction have no setters and
                // are computed from this field. Their names are raised here so listeners re-read
                // them whenever the card string changes.
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("HasRelatedCreditCardTransaction"));
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditCardTransactionID"));
            }
        }
        /// <summary>
        /// Returns 0 for an empty string; otherwise it drops the first five characters and parses
        /// the rest as an int. For example, "ABCDE1234" has length 9, Right(s, 9 - 5) gives "1234",
        /// and the result is 1234. The string must be longer than five characters and have a tail
        /// that parses as an int. A five-character value leaves an empty string and a shorter one
        /// gives a negative length; either case, like a non-numeric tail, makes the getter throw.
        /// </summary>
        public int CreditCardTransactionID 
        { 
            get 
            {
                int iTransactionID = 0;
                if (CreditCardNum.Length > 0)
                {
                    iTransactionID = Convert.ToInt32(Microsoft.VisualBasic.Strings.Right(mstr_CreditCardNum, Microsoft.VisualBasic.Strings.Len(mstr_CreditCardNum) - 5));
                }
                
                return iTransactionID;

            } 
        }
        /// <summary>
        /// True for any non-empty card string, whether or not CreditCardTransactionID can parse it.
        /// A null CreditCardNum makes both this and CreditCardTransactionID throw on .Length.
        /// </summary>
        public bool HasRelatedCreditCardTransaction { get { return (CreditCardNum.Length > 0 ? true : false); } }
    }
}
