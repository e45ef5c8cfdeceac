/*
 * Holds one transaction line as a flat set of typed values. Each value lives in a private field
 * and is exposed through a read-write property marked with WC_DataStructure(true). Every setter
 * stores the incoming value unchanged and then calls the inherited OnPropertyChanged with event
 * args naming that property, so each assignment is reported through the base class. No setter
 * validates, rounds or derives anything, and none touches another field, so the amounts, dates and
 * flags stay independent of one another. Fields start from fixed defaults: empty strings, zero
 * numbers, false, and the current date for every DateTime.
 */
using System;
using System.Linq;

namespace TeltaTia
{
    /// <summary>
    /// Inherits OnPropertyChanged from WC_DataStructureBase and adds only storage and notification.
    /// There is no constructor, so a new instance carries the field initializer defaults until
    /// callers assign values.
    /// </summary>
    public class WC_TransactionDetail : WC_DataStructureBase
    {
        // Private variables
        private string mstr_TranType = "";
        /// <summary>
        /// Integer identifiers default to 0, and nothing in this class marks whether an ID was ever
        /// assigned. A fresh instance looks the same as one whose ID was set to 0.
        /// </summary>
        private int mint_TranID = 0;
        private int mint_ProfileID = 0;
        private string mstr_ReportName = "";
        private int mint_InvoiceNum = 0;
        /// <summary>
        /// DateTime.Today is read as each instance is constructed, giving local midnight of that
        /// day. Two objects built on either side of midnight get different defaults, and the time
        /// part is zero until a setter replaces it.
        /// </summary>
        private DateTime mdte_ApplyDate = DateTime.Today;
        private DateTime mdte_DateDue = DateTime.Today;
        /// <summary>
        /// Amounts and percentages are doubles. The 0.000 literal is just 0.0; its three decimals
        /// fix no precision or rounding.
        /// </summary>
        private double mdbl_TranAmount = 0.000;
        private string mstr_TranCode = "";
        private string mstr_CheckNum = "";
        private string mstr_Refno = "";
        private string mstr_AccountNum = "";
        private string mstr_DebitAccount = "";
        private string mstr_CreditAccount = "";
        private string mstr_DebitAccountDescr = "";
        private string mstr_CreditAccountDescr = "";
        private string mstr_Descr = "";
        /// <summary>
        /// Posted starts false. Setting it true does not fill in PostedBy, DatePosted or
        /// Batch_Posting; each of those keeps its default until assigned directly.
        /// </summary>
        private bool mbol_Posted = false;
        private string mstr_PostedBy = "";
        /// <summary>
        /// Defaults to the construction date even while Posted is false, so a DatePosted value
        /// alone does not show that posting happened.
        /// </summary>
        private DateTime mdte_DatePosted = DateTime.Today;
        private string mstr_ChangedBy = "";
        private string mstr_Batch_Creation = "";
        private string mstr_Batch_Posting = "";
        /// <summary>
        /// Start and end of the service period both default to the same day, and no check keeps the
        /// start on or before the end.
        /// </summary>
        private DateTime mdte_ServicePeriod_StartPeriod = DateTime.Today;
        private DateTime mdte_ServicePeriod_EndPeriod = DateTime.Today;
        /// <summary>
        /// InvoiceAmt and InvoicePaidAmount are stored separately. For example, setting them to 100
        /// and 40 leaves no member holding 60, because nothing subtracts one from the other.
        /// </summary>
        private double mdbl_InvoiceAmt = 0.000;
        private double mdbl_InvoicePaidAmount = 0.000;
        private string mstr_SalesPerson = "";
        /// <summary>
        /// CommissionPercent and CommissionAmount are not linked. With a percent of 5 and a
        /// TranAmount of 200, CommissionAmount stays at whatever was last assigned, since the class
        /// never multiplies them.
        /// </summary>
        private double mdbl_CommissionPercent = 0.000;
        private double mdbl_CommissionAmount = 0.000;
        private int mint_PaymentHeaderID = 0;
        private string mstr_Notes = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        /// <summary>
        /// The three adjusted line-item values are not kept in step. Changing
        /// AdjustedLineItemAmount or AdjustedLineItemPaymentAmount leaves AdjustedLineItemAmountDue
        /// as it was.
        /// </summary>
        private double mdbl_AdjustedLineItemAmount = 0.000;
        private double mdbl_AdjustedLineItemPaymentAmount = 0.000;
        private double mdbl_AdjustedLineItemAmountDue = 0.000;
        private int mint_AccountingPackageID = 0;
        private int mint_ClassTypeID = 0;

        // Public properties pulling from private variables above
        [WC_DataStructure(true)]
        public string TranType
        {
            // Getters return the backing field directly and raise nothing, so reading a property
            // never reaches listeners.
            get
            {
                return mstr_TranType;
            }
            set
            {
                // The field is assigned before notifying, so a handler that reads TranType during
                // the notification sees the new value. Null is accepted and replaces the
                // empty-string default.
                mstr_TranType = value;
                // Fires on every assignment, including one that repeats the current value, because
                // no equality check comes first. The literal is the name carried in the event
                // args, so it has to be changed along with the property if the property is
                // renamed.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TranType"));
            }
        }

        [WC_DataStructure(true)]
        public int TranID
        {
            get
            {
                return mint_TranID;
            }
            set
            {
                // Zero and negative IDs are stored as given; no range is enforced.
                mint_TranID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TranID"));
            }
        }

        [WC_DataStructure(true)]
        public int ProfileID
        {
            get
            {
                return mint_ProfileID;
            }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID"));
            }
        }

        [WC_DataStructure(true)]
        public string ReportName
        {
            get
            {
                return mstr_ReportName;
            }
            set
            {
                mstr_ReportName = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ReportName"));
            }
        }

        [WC_DataStructure(true)]
        public int InvoiceNum
        {
            get
            {
                return mint_InvoiceNum;
            }
            set
            {
                // Any int is accepted, and the change is announced under the name InvoiceNum.
                mint_InvoiceNum = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoiceNum"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime ApplyDate
        {
            get
            {
                return mdte_ApplyDate;
            }
            set
            {
                // Any DateTime is kept exactly as passed, including one with a time part or a Kind
                // other than local.
                mdte_ApplyDate = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ApplyDate"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateDue
        {
            get
            {
                return mdte_DateDue;
            }
            set
            {
                // No ordering against ApplyDate is enforced, so a due date earlier than the apply
                // date is stored unchanged.
                mdte_DateDue = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateDue"));
            }
        }

        [WC_DataStructure(true)]
        public double TranAmount
        {
            get
            {
                return mdbl_TranAmount;
            }
            set
            {
                // Negative, NaN and infinite doubles are all stored without a check, and the event
                // still fires.
                mdbl_TranAmount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TranAmount"));
            }
        }

        [WC_DataStructure(true)]
        public string TranCode
        {
            get
            {
                return mstr_TranCode;
            }
            set
            {
                mstr_TranCode = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TranCode"));
            }
        }

        [WC_DataStructure(true)]
        public string CheckNum
        {
            get
            {
                return mstr_CheckNum;
            }
            set
            {
                mstr_CheckNum = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CheckNum"));
            }
        }

        [WC_DataStructure(true)]
        public string Refno
        {
            get
            {
                return mstr_Refno;
            }
            set
            {
                mstr_Refno = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Refno"));
            }
        }

        [WC_DataStructure(true)]
        public string AccountNum
        {
            get
            {
                return mstr_AccountNum;
            }
            set
            {
                mstr_AccountNum = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccountNum"));
            }
        }

        [WC_DataStructure(true)]
        public string DebitAccount
        {
            get
            {
                return mstr_DebitAccount;
            }
            set
            {
                // DebitAccount and CreditAccount may be equal or both empty. Nothing here requires
                // the pair to differ or to be filled together.
                mstr_DebitAccount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DebitAccount"));
            }
        }

        [WC_DataStructure(true)]
        public string CreditAccount
        {
            get
            {
                return mstr_CreditAccount;
            }
            set
            {
                mstr_CreditAccount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditAccount"));
            }
        }

        [WC_DataStructure(true)]
        public string DebitAccountDescr
        {
            get
            {
                return mstr_DebitAccountDescr;
            }
            set
            {
                // The description is not looked up from DebitAccount. It holds whatever was last
                // assigned and can disagree with the account if only one of them is changed.
                mstr_DebitAccountDescr = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DebitAccountDescr"));
            }
        }

        [WC_DataStructure(true)]
        public string CreditAccountDescr
        {
            get
            {
                return mstr_CreditAccountDescr;
            }
            set
            {
                mstr_CreditAccountDescr = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditAccountDescr"));
            }
        }

        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return mstr_Descr;
            }
            set
            {
                mstr_Descr = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
            }
        }

        [WC_DataStructure(true)]
        public bool Posted
        {
            get
            {
                return mbol_Posted;
            }
            set
            {
                // Setting Posted back to false raises the event again but leaves DatePosted,
                // PostedBy and Batch_Posting unchanged.
                mbol_Posted = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Posted"));
            }
        }

        [WC_DataStructure(true)]
        public string PostedBy
        {
            get
            {
                return mstr_PostedBy;
            }
            set
            {
                mstr_PostedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PostedBy"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DatePosted
        {
            get
            {
                return mdte_DatePosted;
            }
            set
            {
                mdte_DatePosted = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DatePosted"));
            }
        }

        [WC_DataStructure(true)]
        public string ChangedBy
        {
            get
            {
                return mstr_ChangedBy;
            }
            set
            {
                // Assigning other properties never updates ChangedBy or DateChanged; callers must
                // set them explicitly.
                mstr_ChangedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
            }
        }

        [WC_DataStructure(true)]
        public string Batch_Creation
        {
            get
            {
                return mstr_Batch_Creation;
            }
            set
            {
                mstr_Batch_Creation = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Batch_Creation"));
            }
        }

        [WC_DataStructure(true)]
        public string Batch_Posting
        {
            get
            {
                return mstr_Batch_Posting;
            }
            set
            {
                mstr_Batch_Posting = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Batch_Posting"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime ServicePeriod_StartPeriod
        {
            get
            {
                return mdte_ServicePeriod_StartPeriod;
            }
            set
            {
                mdte_ServicePeriod_StartPeriod = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ServicePeriod_StartPeriod"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime ServicePeriod_EndPeriod
        {
            get
            {
                return mdte_ServicePeriod_EndPeriod;
            }
            set
            {
                // An end date before ServicePeriod_StartPeriod is stored and announced like any
                // other value.
                mdte_ServicePeriod_EndPeriod = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ServicePeriod_EndPeriod"));
            }
        }

        [WC_DataStructure(true)]
        public double InvoiceAmt
        {
            get
            {
                return mdbl_InvoiceAmt;
            }
            set
            {
                mdbl_InvoiceAmt = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoiceAmt"));
            }
        }

        [WC_DataStructure(true)]
        public double InvoicePaidAmount
        {
            get
            {
                return mdbl_InvoicePaidAmount;
            }
            set
            {
                mdbl_InvoicePaidAmount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoicePaidAmount"));
            }
        }

        [WC_DataStructure(true)]
        public string SalesPerson
        {
            get
            {
                return mstr_SalesPerson;
            }
            set
            {
                mstr_SalesPerson = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SalesPerson"));
            }
        }

        [WC_DataStructure(true)]
        public double CommissionPercent
        {
            get
            {
                return mdbl_CommissionPercent;
            }
            set
            {
                // The number is stored as given. Nothing here decides whether 5 means five percent
                // or five hundred percent, and no amount is recomputed from it.
                mdbl_CommissionPercent = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CommissionPercent"));
            }
        }

        [WC_DataStructure(true)]
        public double CommissionAmount
        {
            get
            {
                return mdbl_CommissionAmount;
            }
            set
            {
                mdbl_CommissionAmount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CommissionAmount"));
            }
        }

        [WC_DataStructure(true)]
        public int PaymentHeaderID
        {
            get
            {
                return mint_PaymentHeaderID;
            }
            set
            {
                mint_PaymentHeaderID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentHeaderID"));
            }
        }

        [WC_DataStructure(true)]
        public string Notes
        {
            get
            {
                return mstr_Notes;
            }
            set
            {
                mstr_Notes = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Notes"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get
            {
                return mdte_DateCreated;
            }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get
            {
                return mdte_DateChanged;
            }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }

        [WC_DataStructure(true)]
        public double AdjustedLineItemAmount
        {
            get
            {
                return mdbl_AdjustedLineItemAmount;
            }
            set
            {
                // Storing a new adjusted amount raises only this property's event; no event fires
                // for AdjustedLineItemAmountDue.
                mdbl_AdjustedLineItemAmount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustedLineItemAmount"));
            }
        }

        [WC_DataStructure(true)]
        public double AdjustedLineItemPaymentAmount
        {
            get
            {
                return mdbl_AdjustedLineItemPaymentAmount;
            }
            set
            {
                mdbl_AdjustedLineItemPaymentAmount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustedLineItemPaymentAmount"));
            }
        }

        [WC_DataStructure(true)]
        public double AdjustedLineItemAmountDue
        {
            get
            {
                return mdbl_AdjustedLineItemAmountDue;
            }
            set
            {
                // Holds only what was assigned, so it can disagree with AdjustedLineItemAmount
                // minus AdjustedLineItemPaymentAmount.
                mdbl_AdjustedLineItemAmountDue = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustedLineItemAmountDue"));
            }
        }

        [WC_DataStructure(true)]
        public int AccountingPackageID
        {
            get
            {
                return mint_AccountingPackageID;
            }
            set
            {
                mint_AccountingPackageID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID"));
            }
        }

        [WC_DataStructure(true)]
        public int ClassTypeID
        {
            get
            {
                return mint_ClassTypeID;
            }
            set
            {
                mint_ClassTypeID = value;
                // This is the last property in the class. A property added after it needs the same
                // two steps, store first and then raise OnPropertyChanged with its exact name, to
                // behave like the rest.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ClassTypeID"));
            }
        }
    }
}
