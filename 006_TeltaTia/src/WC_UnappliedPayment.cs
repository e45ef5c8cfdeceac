/*
 * Holds one payment record as a flat set of typed values, each in a private field behind a
 * read-write property marked with WC_DataStructure(true). Every setter stores the value unchanged,
 * then passes the property's name to the inherited OnPropertyChanged, so each assignment produces
 * one notification. The class performs no validation, lookup or calculation, and no setter reads
 * or changes another field. Defaults are empty strings, zero numbers, false, and the date on which
 * the object is constructed.
 */
using System;

namespace TeltaTia
{
    /// <summary>
    /// Adds storage and notification only. Its ProfileID, ApplyDate, Refno and similar properties
    /// share names with WC_TransactionDetail, but no member links an instance of this class to one
    /// of that class.
    /// </summary>
    public class WC_UnappliedPayment : WC_DataStructureBase
    {
        // Private variables
        private int mint_UnappliedPaymentID = 0;
        /// <summary>
        /// InvoiceNumber and AppliedToPaymentID both default to 0 and are set independently.
        /// Assigning one never clears or fills the other, so both can be nonzero, or both zero, at
        /// once.
        /// </summary>
        private int mint_InvoiceNumber = 0;
        private int mint_ProfileID = 0;
        private int mint_AppliedToPaymentID = 0;
        /// <summary>
        /// Both dates read DateTime.Today at construction, so an unassigned PaymentDate and
        /// ApplyDate are equal, at local midnight of the day the object was made.
        /// </summary>
        private DateTime mdte_PaymentDate = DateTime.Today;
        private DateTime mdte_ApplyDate = DateTime.Today;
        /// <summary>
        /// PaymentTypeID and PaymentType are separate values, and setting the ID does not update
        /// the text. The pair can disagree, for example an ID of 2 alongside an empty PaymentType.
        /// </summary>
        private int mint_PaymentTypeID = 0;
        private string mstr_PaymentType = "";
        /// <summary>
        /// Amount has no sign check, so a negative value is stored and announced like any other.
        /// </summary>
        private double mdbl_Amount = 0.000;
        private string mstr_Refno = "";
        private string mstr_CheckNum = "";
        private string mstr_Notes = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_ChangedBy = "";
        /// <summary>
        /// Posted defaults to false while DatePosted defaults to today and PostedBy to an empty
        /// string. Only Posted itself shows whether posting was recorded.
        /// </summary>
        private bool mbol_Posted = false;
        private DateTime mdte_DatePosted = DateTime.Today;
        private string mstr_Batch_Creation = "";
        private string mstr_Batch_Posting = "";
        private string mstr_PaymentSource = "";
        /// <summary>
        /// All card-related values are plain strings with no length, digit or format checks.
        /// CC_ValidThrough in particular is text rather than a DateTime, so nothing here parses or
        /// compares it.
        /// </summary>
        private string mstr_CC_CreditCardNum = "";
        private string mstr_CC_ValidThrough = "";
        private string mstr_CC_NameOnCard = "";
        private string mstr_CC_BillingAddress1 = "";
        private string mstr_CC_BillingAddress2 = "";
        private string mstr_CC_BillingCity = "";
        private string mstr_CC_BillingState = "";
        /// <summary>
        /// The ZIP and its extension are kept in two strings and are never joined or split by this
        /// class.
        /// </summary>
        private string mstr_CC_BillingZip = "";
        private string mstr_CC_BillingZipExt = "";
        private string mstr_CC_Pin = "";
        private string mstr_CC_PhoneNum = "";
        private string mstr_PostedBy = "";

        // Public properties
        [WC_DataStructure(true)]
        public int UnappliedPaymentID
        {
            // Reading any property returns the stored field and raises no event.
            get
            {
                return mint_UnappliedPaymentID;
            }
            set
            {
                // The ID is stored before notification, so handlers that read UnappliedPaymentID
                // see the new value. Every assignment notifies, even one that leaves the value
                // unchanged.
                mint_UnappliedPaymentID = value;
                // PropertyChangedEventArgs carries only the property name, not the value, so a
                // listener must read the property back to learn the new value.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UnappliedPaymentID"));
            }
        }

        [WC_DataStructure(true)]
        public int InvoiceNumber
        {
            get
            {
                return mint_InvoiceNumber;
            }
            set
            {
                mint_InvoiceNumber = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoiceNumber"));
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
        public int AppliedToPaymentID
        {
            get
            {
                return mint_AppliedToPaymentID;
            }
            set
            {
                mint_AppliedToPaymentID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AppliedToPaymentID"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime PaymentDate
        {
            get
            {
                return mdte_PaymentDate;
            }
            set
            {
                // No ordering between PaymentDate and ApplyDate is enforced; either can be the
                // later one.
                mdte_PaymentDate = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentDate"));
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
                mdte_ApplyDate = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ApplyDate"));
            }
        }

        [WC_DataStructure(true)]
        public int PaymentTypeID
        {
            get
            {
                return mint_PaymentTypeID;
            }
            set
            {
                mint_PaymentTypeID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentTypeID"));
            }
        }

        [WC_DataStructure(true)]
        public string PaymentType
        {
            get
            {
                return mstr_PaymentType;
            }
            set
            {
                // Null is accepted and replaces the empty-string default without complaint.
                mstr_PaymentType = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentType"));
            }
        }

        [WC_DataStructure(true)]
        public double Amount
        {
            get
            {
                return mdbl_Amount;
            }
            set
            {
                // NaN and infinity would also be stored and announced unchanged.
                mdbl_Amount = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Amount"));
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
        public string ChangedBy
        {
            get
            {
                return mstr_ChangedBy;
            }
            set
            {
                mstr_ChangedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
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
                // Clearing Posted leaves DatePosted, Batch_Posting and PostedBy as they were.
                mbol_Posted = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Posted"));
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
        public string PaymentSource
        {
            get
            {
                return mstr_PaymentSource;
            }
            set
            {
                // This is free text kept apart from PaymentTypeID and PaymentType; setting it
                // changes neither.
                mstr_PaymentSource = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentSource"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_CreditCardNum
        {
            get
            {
                return mstr_CC_CreditCardNum;
            }
            set
            {
                // The value is kept exactly as given, spaces or dashes included, and its name goes
                // to OnPropertyChanged like every other field's.
                mstr_CC_CreditCardNum = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_CreditCardNum"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_ValidThrough
        {
            get
            {
                return mstr_CC_ValidThrough;
            }
            set
            {
                // Any text is accepted, including an empty string or a value in any date layout.
                mstr_CC_ValidThrough = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_ValidThrough"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_NameOnCard
        {
            get
            {
                return mstr_CC_NameOnCard;
            }
            set
            {
                mstr_CC_NameOnCard = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_NameOnCard"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_BillingAddress1
        {
            get
            {
                return mstr_CC_BillingAddress1;
            }
            set
            {
                mstr_CC_BillingAddress1 = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_BillingAddress1"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_BillingAddress2
        {
            get
            {
                return mstr_CC_BillingAddress2;
            }
            set
            {
                mstr_CC_BillingAddress2 = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_BillingAddress2"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_BillingCity
        {
            get
            {
                return mstr_CC_BillingCity;
            }
            set
            {
                mstr_CC_BillingCity = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_BillingCity"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_BillingState
        {
            get
            {
                return mstr_CC_BillingState;
            }
            set
            {
                mstr_CC_BillingState = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_BillingState"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_BillingZip
        {
            get
            {
                return mstr_CC_BillingZip;
            }
            set
            {
                mstr_CC_BillingZip = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_BillingZip"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_BillingZipExt
        {
            get
            {
                return mstr_CC_BillingZipExt;
            }
            set
            {
                mstr_CC_BillingZipExt = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_BillingZipExt"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_Pin
        {
            get
            {
                return mstr_CC_Pin;
            }
            set
            {
                // Stored in the same kind of string field as the billing values and notified the
                // same way, with no separate handling.
                mstr_CC_Pin = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_Pin"));
            }
        }

        [WC_DataStructure(true)]
        public string CC_PhoneNum
        {
            get
            {
                return mstr_CC_PhoneNum;
            }
            set
            {
                mstr_CC_PhoneNum = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_PhoneNum"));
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
                // This is the last property. A new one added after it needs the same
                // store-then-notify pattern with its exact name to match the others.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PostedBy"));
            }
        }
    }
}
