/*
 * Holds one adjustment record: an amount, dates, descriptive text, integer links to a profile,
 * invoice, invoice line item, payment and unapplied payment, plus type, GL account and posting
 * details. Each flagged property stores its value and passes its own name to the base class's
 * OnPropertyChanged, with no validation or cross-field checks. A separate Adjustments list carries
 * no WC_DataStructure attribute and raises no notification; it lets an adjustment hold other
 * WC_Adjustment objects.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace TeltaTia
{
    public class WC_Adjustment : WC_DataStructureBase
    {
        private int mint_AdjustmentID = 0;
        /// <summary>
        /// Any double is accepted, whether negative, zero or positive, and the sign is stored as
        /// given.
        /// </summary>
        private double mdbl_AdjustmentAmount = 0;
        /// <summary>
        /// Every DateTime field is set from DateTime.Today when the object is built, which is the
        /// local date at midnight. A fresh instance therefore shows today's date rather than
        /// DateTime.MinValue. An instance created just before midnight keeps that earlier date.
        /// </summary>
        private DateTime mdte_AdjustmentDate = DateTime.Today;
        private DateTime mdte_ApplyDate = DateTime.Today;
        private string mstr_Descr = "";
        private int mint_ProfileID = 0;
        private string mstr_ReferenceNum = "";
        /// <summary>
        /// The link IDs default to 0, and this class gives 0 no special meaning.
        /// </summary>
        private int mint_InvoiceNum = 0;
        private int mint_InvoiceLineItemID = 0;
        private int mint_PaymentID = 0;
        private int mint_UnappliedPaymentID = 0;
        private int mint_AdjustmentTypeID = 0;
        /// <summary>
        /// AdjustmentType sits beside AdjustmentTypeID, but the two are set separately, and nothing
        /// here keeps them consistent with each other or with WC_AdjustmentType.
        /// </summary>
        private string mstr_AdjustmentType = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_ChangedBy = "";
        private string mstr_GLAccount = "";
        /// <summary>
        /// Posted starts false while DatePosted already holds today's date, so DatePosted alone
        /// does not show whether the adjustment has been posted; check Posted.
        /// </summary>
        private bool mbol_Posted = false;
        private DateTime mdte_DatePosted = DateTime.Today;
        private string mstr_Batch_Creation = "";
        private string mstr_Batch_Posting = "";
        private string mstr_PostedBy = "";
        /// <summary>
        /// Stays null until Adjustments is assigned, so reading the property on a fresh instance
        /// returns null, not an empty list.
        /// </summary>
        private List<WC_Adjustment> mlst_Adjustments;

        public WC_Adjustment()
        {

        }

        /// <summary>
        /// Setters raise the notification on every assignment, even when the value is unchanged.
        /// </summary>
        [WC_DataStructure(true)]
        public int AdjustmentID
        {
            get
            {
                return mint_AdjustmentID;
            }
            set
            {
                mint_AdjustmentID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentID"));
            }
        }
        [WC_DataStructure(true)]
        public double AdjustmentAmount
        {
            get
            {
                return mdbl_AdjustmentAmount;
            }
            set
            {
                // The value is stored exactly as given. As a double, 0.1 + 0.2 is held as
                // 0.30000000000000004, so any rounding to cents has to happen outside this class.
                mdbl_AdjustmentAmount = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentAmount"));
            }
        }
        /// <summary>
        /// AdjustmentDate and ApplyDate are separate values, and nothing here requires ApplyDate to
        /// fall on or after AdjustmentDate.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime AdjustmentDate
        {
            get
            {
                return mdte_AdjustmentDate;
            }
            set
            {
                mdte_AdjustmentDate = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentDate"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ApplyDate"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID"));
            }
        }
        [WC_DataStructure(true)]
        public string ReferenceNum
        {
            get
            {
                return mstr_ReferenceNum;
            }
            set
            {
                mstr_ReferenceNum = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ReferenceNum"));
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
                mint_InvoiceNum = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoiceNum"));
            }
        }
        [WC_DataStructure(true)]
        public int InvoiceLineItemID
        {
            get
            {
                return mint_InvoiceLineItemID;
            }
            set
            {
                mint_InvoiceLineItemID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoiceLineItemID"));
            }
        }
        [WC_DataStructure(true)]
        public int PaymentID
        {
            get
            {
                return mint_PaymentID;
            }
            set
            {
                mint_PaymentID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentID"));
            }
        }
        [WC_DataStructure(true)]
        public int UnappliedPaymentID
        {
            get
            {
                return mint_UnappliedPaymentID;
            }
            set
            {
                mint_UnappliedPaymentID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UnappliedPaymentID"));
            }
        }
        /// <summary>
        /// Has the same name as WC_AdjustmentType.AdjustmentTypeID, but no lookup or check against
        /// that class happens here.
        /// </summary>
        [WC_DataStructure(true)]
        public int AdjustmentTypeID
        {
            get
            {
                return mint_AdjustmentTypeID;
            }
            set
            {
                mint_AdjustmentTypeID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentTypeID"));
            }
        }
        [WC_DataStructure(true)]
        public string AdjustmentType
        {
            get
            {
                return mstr_AdjustmentType;
            }
            set
            {
                mstr_AdjustmentType = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentType"));
            }
        }
        /// <summary>
        /// DateCreated and DateChanged are not updated automatically. Changing another property
        /// leaves DateChanged as it was until a caller sets it.
        /// </summary>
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
            }
        }
        /// <summary>
        /// Held as text, so account codes with leading zeros or separators are kept unchanged.
        /// </summary>
        [WC_DataStructure(true)]
        public string GLAccount
        {
            get
            {
                return mstr_GLAccount;
            }
            set
            {
                mstr_GLAccount = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("GLAccount"));
            }
        }
        /// <summary>
        /// Setting Posted does not touch DatePosted, PostedBy or Batch_Posting, so a caller posting
        /// an adjustment has to set each of them.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Posted
        {
            get
            {
                return mbol_Posted;
            }
            set
            {
                mbol_Posted = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Posted"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DatePosted"));
            }
        }
        /// <summary>
        /// Batch_Creation and Batch_Posting are independent strings, and neither is derived from
        /// the other.
        /// </summary>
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Batch_Creation"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Batch_Posting"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PostedBy"));
            }
        }
        /// <summary>
        /// Returns the list object itself, so items added through the getter change this instance's
        /// list. Assigning a new list replaces it without any change notification.
        /// </summary>
        public List<WC_Adjustment> Adjustments
        {
            get
            {
                return mlst_Adjustments;
            }
            set
            {
                mlst_Adjustments = value;
            }
        }
    }
}
