/*
 * Represents one ledger transaction row as bindable properties and works out what kind of
 * transaction it is from which link identifier is filled in. Most setters store into a private
 * backing field and pass the property name to the base class's OnPropertyChanged. TranType is
 * computed on each read from AdjustmentID, UnappliedPaymentID, PaymentID and LineItemID in a fixed
 * priority order. HasClassType is computed from the ClassType text. Neither has a setter or sends
 * its own notice.
 */
using System;

namespace TeltaTia
{
    public class WC_Transaction : WC_DataStructureBase
    {
        /// <summary>
        /// Members take the values 0 to 4 in declaration order, so default(TransactionType) is
        /// InvoiceLineItem, not Undefined; code that needs an unknown kind must use Undefined
        /// explicitly.
        /// </summary>
        public enum TransactionType
        {
            InvoiceLineItem,
            InvoicePayment,
            Adjustment,
            UnappliedPayment,
            Undefined
        }

        private int mint_TransactionID = 0;
        [WC_DataStructure(true)]
        public int TransactionID { get { return mint_TransactionID; } set { mint_TransactionID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TransactionID")); } }
        /// <summary>
        /// ApplyDate, EntryDate, DatePosted, DateCreated and DateChanged all take DateTime.Today,
        /// the local date at midnight, when the object is constructed, and none of them changes
        /// unless assigned.
        /// </summary>
        private DateTime mdte_ApplyDate = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime ApplyDate { get { return mdte_ApplyDate; } set { mdte_ApplyDate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ApplyDate")); } }
        private DateTime mdte_EntryDate = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime EntryDate { get { return mdte_EntryDate; } set { mdte_EntryDate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EntryDate")); } }
        private DateTime mdte_DatePosted = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DatePosted { get { return mdte_DatePosted; } set { mdte_DatePosted = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DatePosted")); } }
        private string mstr_Account = "";
        [WC_DataStructure(true)]
        public string Account { get { return mstr_Account; } set { mstr_Account = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Account")); } }
        private string mstr_Descr = "";
        [WC_DataStructure(true)]
        public string Descr { get { return mstr_Descr; } set { mstr_Descr = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr")); } }
        private string mstr_ChangedBy = "";
        [WC_DataStructure(true)]
        public string ChangedBy { get { return mstr_ChangedBy; } set { mstr_ChangedBy = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy")); } }
        private DateTime mdte_DateCreated = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DateCreated { get { return mdte_DateCreated; } set { mdte_DateCreated = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated")); } }
        private DateTime mdte_DateChanged = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DateChanged { get { return mdte_DateChanged; } set { mdte_DateChanged = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged")); } }
        /// <summary>
        /// LineItemID, PaymentID, AdjustmentID and UnappliedPaymentID are stored independently, and
        /// several may be positive at once; TranType settles such cases by priority.
        /// PaymentHeaderID plays no part in TranType.
        /// </summary>
        private int mint_LineItemID = 0;
        [WC_DataStructure(true)]
        public int LineItemID { get { return mint_LineItemID; } set { mint_LineItemID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LineItemID")); } }
        private int mint_PaymentID = 0;
        [WC_DataStructure(true)]
        public int PaymentID { get { return mint_PaymentID; } set { mint_PaymentID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentID")); } }
        private int mint_PaymentHeaderID = 0;
        [WC_DataStructure(true)]
        public int PaymentHeaderID { get { return mint_PaymentHeaderID; } set { mint_PaymentHeaderID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentHeaderID")); } }
        private int mint_AdjustmentID = 0;
        [WC_DataStructure(true)]
        public int AdjustmentID { get { return mint_AdjustmentID; } set { mint_AdjustmentID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentID")); } }
        private int mint_UnappliedPaymentID = 0;
        [WC_DataStructure(true)]
        public int UnappliedPaymentID { get { return mint_UnappliedPaymentID; } set { mint_UnappliedPaymentID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UnappliedPaymentID")); } }
        private string mstr_OriginalTranCode = "";
        [WC_DataStructure(true)]
        public string OriginalTranCode { get { return mstr_OriginalTranCode; } set { mstr_OriginalTranCode = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalTranCode")); } }
        private string mstr_Batch_Posting = "";
        [WC_DataStructure(true)]
        public string Batch_Posting { get { return mstr_Batch_Posting; } set { mstr_Batch_Posting = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Batch_Posting")); } }
        /// <summary>
        /// Debit and credit are kept as two separate doubles starting at 0; the class neither
        /// requires one of them to be zero nor checks that they balance.
        /// </summary>
        private double mdbl_DebitAmount = 0d;
        [WC_DataStructure(true)]
        public double DebitAmount { get { return mdbl_DebitAmount; } set { mdbl_DebitAmount = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DebitAmount")); } }
        private double mdbl_CreditAmount = 0d;
        [WC_DataStructure(true)]
        public double CreditAmount { get { return mdbl_CreditAmount; } set { mdbl_CreditAmount = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditAmount")); } }
        private int mint_AccountingPackageID = 0;
        [WC_DataStructure(true)]
        public int AccountingPackageID { get { return mint_AccountingPackageID; } set { mint_AccountingPackageID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID")); } }
        private bool mbol_DefRevRecog = false;
        [WC_DataStructure(true)]
        public bool DefRevRecog { get { return mbol_DefRevRecog; } set { mbol_DefRevRecog = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DefRevRecog")); } }
        /// <summary>
        /// InvoiceNum and AccountDescr lack the WC_DataStructure(true) attribute that the
        /// properties above carry, but their setters still send change notices.
        /// </summary>
        private int mint_InvoiceNum = 0;
        public int InvoiceNum { get { return mint_InvoiceNum; } set { mint_InvoiceNum = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoiceNum")); } }
        private string mstr_AccountDescr = "";
        public string AccountDescr { get { return mstr_AccountDescr; } set { mstr_AccountDescr = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccountDescr")); } }
        /// <summary>
        /// Returns the first match in the order Adjustment, UnappliedPayment, InvoicePayment,
        /// InvoiceLineItem. For example, AdjustmentID 5 with PaymentID 3 gives Adjustment, and
        /// LineItemID 7 with every other link at 0 gives InvoiceLineItem. Because the value is
        /// derived, setting a link identifier announces only that property, not TranType.
        /// </summary>
        public TransactionType TranType
        {
            get
            {
                if (AdjustmentID > 0)
                {
                    return TransactionType.Adjustment;
                }
                else if (UnappliedPaymentID > 0)
                {
                    return TransactionType.UnappliedPayment;
                }
                else if (PaymentID > 0)
                {
                    return TransactionType.InvoicePayment;
                }
                else if ((LineItemID > 0) & (PaymentID == 0))
                {
                    return TransactionType.InvoiceLineItem;
                }
                else
                {
                    // Reached when no link is positive, for example on a freshly constructed
                    // transaction where all four start at 0.
                    return TransactionType.Undefined;
                }
            }
        }
        private string mstr_ClassType = "";
        public string ClassType
        {
            get =>  mstr_ClassType; 
            set
            {
                mstr_ClassType = value;
                // Unlike the string literals in the other setters, this uses nameof, so the notice
                // name follows a rename of the property.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs(nameof(ClassType)));
            }
        }
        /// <summary>
        /// Reports false for null, empty, or any text that reads none once lower-cased and trimmed,
        /// so ' None ' and 'NONE' both count as no class type. Any other text gives true, even a
        /// string of only spaces.
        /// </summary>
        public bool HasClassType { get
            {
                if(string.IsNullOrEmpty(ClassType) || ClassType.ToLower().Trim() == "none")
                {
                    return false;
                }
                else
                {
                    return true;
                }
            } }
    }
}
