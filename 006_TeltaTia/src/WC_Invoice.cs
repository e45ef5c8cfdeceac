/*
 * Holds one invoice as a flat set of properties: header data, bill-to and ship-to addresses, money
 * amounts, posting and sending status, and notification settings, plus a list of line items. Each
 * settable property writes its private backing field first and then calls OnPropertyChanged with
 * the property's own name. Two values are derived from the line-item list. TotalCost, when read,
 * is recomputed as the sum of the item amounts whenever the list is non-empty.
 * InvoiceLineItemSummary builds a comma-separated "description - amount" string from the same
 * list. All fields get defaults when the object is constructed.
 */
using System;
using System.Collections.Generic;

using System.Runtime.CompilerServices;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Derives from WC_DataStructureBase, which supplies the OnPropertyChanged calls used here with
    /// both a PropertyChangedEventArgs argument and a plain string argument. Apart from the two
    /// list-based getters, every property is a plain field wrapper with no validation, so any
    /// value, including negative amounts or null strings, is stored as given.
    /// </summary>
    public class WC_Invoice:
        WC_DataStructureBase
    {
        #region "Variables"

        /// <summary>
        /// Every property from InvoiceNum through EstimatedCollectionDate carries
        /// WC_DataStructure(true). AdjustedAmountDue, InvoiceLineItems and InvoiceLineItemSummary
        /// do not, so any code that selects properties by this attribute will skip those three.
        /// </summary>
        [WC_DataStructure(true)]
        public Int32 InvoiceNum
        {
            get { return mint_InvoiceNum; }
            set
            {
                // The field is written before the notification so that a handler that reads
                // InvoiceNum sees the new value. The setter does no equality check of its own, so
                // assigning the current value still reaches OnPropertyChanged.
                mint_InvoiceNum = value;
                // The name passed here must match the property name exactly; if the property is
                // renamed, this string is not updated with it and the notification will carry the
                // old name.
                OnPropertyChanged(new PropertyChangedEventArgs("InvoiceNum"));
            }
        }

        /// <summary>
        /// Defaults to DateTime.Today, the local date at midnight, taken when the object is
        /// constructed rather than when the property is first read.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime InvoiceDate
        {
            get { return mdte_InvoiceDate; }
            set
            {
                mdte_InvoiceDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("InvoiceDate"));
            }
        }

        /// <summary>
        /// Kept as a double with no link to TotalCost or AdjustedAmountDue. Paying against the
        /// invoice changes none of the other amounts here.
        /// </summary>
        [WC_DataStructure(true)]
        public double AmountPaid
        {
            get { return mdbl_AmountPaid; }
            set
            {
                mdbl_AmountPaid = value;

                OnPropertyChanged(new PropertyChangedEventArgs("AmountPaid"));
            }
        }
        
        /// <summary>
        /// Starts at 0 until a value is assigned. CommunicateWithProfileID is a separate integer
        /// and is never derived from this one.
        /// </summary>
        [WC_DataStructure(true)]
        public Int32 ProfileID
        {
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
            }
        }

        /// <summary>
        /// The bill-to fields start as empty strings, but their setters store whatever is assigned,
        /// including null, so readers cannot assume they are non-null after assignment.
        /// </summary>
        [WC_DataStructure(true)]
        public string BillToName
        {
            get { return mstr_BillToName; }
            set
            {
                mstr_BillToName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("BillToName"));
            }
        }
        [WC_DataStructure(true)]
        public string BillToAddress1
        {
            get { return mstr_BillToAddress1; }
            set
            {
                mstr_BillToAddress1 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("BillToAddress1"));
            }
        }
        [WC_DataStructure(true)]
        public string BillToAddress2
        {
            get { return mstr_BillToAddress2; }
            set
            {
                mstr_BillToAddress2 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("BillToAddress2"));
            }
        }
        [WC_DataStructure(true)]
        public string BillToCity
        {
            get { return mstr_BillToCity; }
            set
            {
                mstr_BillToCity = value;
                OnPropertyChanged(new PropertyChangedEventArgs("BillToCity"));
            }
        }
        [WC_DataStructure(true)]
        public string BillToState
        {
            get { return mstr_BillToState; }
            set
            {
                mstr_BillToState = value;
                OnPropertyChanged(new PropertyChangedEventArgs("BillToState"));
            }
        }
        [WC_DataStructure(true)]
        public string BillToZip
        {
            get { return mstr_BillToZip; }
            set
            {
                mstr_BillToZip = value;
                OnPropertyChanged(new PropertyChangedEventArgs("BillToZip"));
            }
        }
        /// <summary>
        /// The ZIP extension is stored apart from BillToZip; nothing here joins or checks the two.
        /// </summary>
        [WC_DataStructure(true)]
        public string BillToZipExt
        {
            get { return mstr_BillToZipExt; }
            set
            {
                mstr_BillToZipExt = value;
                
                OnPropertyChanged(new PropertyChangedEventArgs("BillToZipExt"));
            }
        }
        /// <summary>
        /// The ship-to fields are independent of the bill-to fields. Nothing in this class copies
        /// one address into the other, so each must be set on its own.
        /// </summary>
        [WC_DataStructure(true)]
        public string ShipToName
        {
            get { return mstr_ShipToName; }
            set
            {
                mstr_ShipToName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShipToName"));
            }
        }
        [WC_DataStructure(true)]
        public string ShipToAddress1
        {
            get { return mstr_ShipToAddress1; }
            set
            {
                mstr_ShipToAddress1 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShipToAddress1"));
            }
        }
        [WC_DataStructure(true)]
        public string ShipToAddress2
        {
            get { return mstr_ShipToAddress2; }
            set
            {
                mstr_ShipToAddress2 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShipToAddress2"));
            }
        }
        [WC_DataStructure(true)]
        public string ShipToCity
        {
            get { return mstr_ShipToCity; }
            set
            {
                mstr_ShipToCity = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShipToCity"));
            }
        }
        [WC_DataStructure(true)]
        public string ShipToState
        {
            get { return mstr_ShipToState; }
            set
            {
                mstr_ShipToState = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShipToState"));
            }
        }
        [WC_DataStructure(true)]
        public string ShipToZip
        {
            get { return mstr_ShipToZip; }
            set
            {
                mstr_ShipToZip = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShipToZip"));
            }
        }
        [WC_DataStructure(true)]
        public string ShipToZipExt
        {
            get { return mstr_ShipToZipExt; }
            set
            {
                mstr_ShipToZipExt = value;
                
                OnPropertyChanged(new PropertyChangedEventArgs("ShipToZipExt"));
            }
        }
        [WC_DataStructure(true)]
        public string Attention
        {
            get { return mstr_Attention; }
            set
            {
                mstr_Attention = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Attention"));
            }
        }
        /// <summary>
        /// Stored as given. It is not computed from InvoiceDate or Terms, and it defaults to the
        /// construction date like the other dates.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateDue
        {
            get { return mdte_DateDue; }
            set
            {
                mdte_DateDue = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateDue"));
            }
        }
        [WC_DataStructure(true)]
        public string Terms
        {
            get { return mstr_Terms; }
            set
            {
                mstr_Terms = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Terms"));
            }
        }
        [WC_DataStructure(true)]
        public string PO
        {
            get { return mstr_PO; }
            set
            {
                mstr_PO = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PO"));
            }
        }
        [WC_DataStructure(true)]
        public string Rep
        {
            get { return mstr_Rep; }
            set
            {
                mstr_Rep = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Rep"));
            }
        }
        [WC_DataStructure(true)]
        public string ShipVia
        {
            get { return mstr_ShipVia; }
            set
            {
                mstr_ShipVia = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShipVia"));
            }
        }
        /// <summary>
        /// DiscountType and DiscountAmount are only stored. The TotalCost getter below does not
        /// apply them, and it does not apply TaxAmount or ShippingCost either.
        /// </summary>
        [WC_DataStructure(true)]
        public string DiscountType
        {
            get { return mstr_DiscountType; }
            set
            {
                mstr_DiscountType = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DiscountType"));
            }
        }
        [WC_DataStructure(true)]
        public Double DiscountAmount
        {
            get { return mdbl_DiscountAmount; }
            set
            {
                mdbl_DiscountAmount = value;

                OnPropertyChanged(new PropertyChangedEventArgs("DiscountAmount"));
            }
        }
        [WC_DataStructure(true)]
        public string TaxType
        {
            get { return mstr_TaxType; }
            set
            {
                mstr_TaxType = value;
                OnPropertyChanged(new PropertyChangedEventArgs("TaxType"));
            }
        }
        [WC_DataStructure(true)]
        public Double TaxAmount
        {
            get { return mdbl_TaxAmount; }
            set
            {
                mdbl_TaxAmount = value;

                OnPropertyChanged(new PropertyChangedEventArgs("TaxAmount"));
            }
        }
        [WC_DataStructure(true)]
        public Double ShippingCost
        {
            get { return mdbl_ShippingCost; }
            set
            {
                mdbl_ShippingCost = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ShippingCost"));
            }
        }
        /// <summary>
        /// Reading this property can change its stored value. With items {10, 4.5} the getter
        /// returns 14.5 even right after TotalCost = 99 was assigned. With no items it returns the
        /// last assigned value, which starts at 0.
        /// </summary>
        [WC_DataStructure(true)]
        public Double TotalCost
        {
            get
            {
                // if there are wc_invoice line items, calculate the new wc_invoice total
                if (this.InvoiceLineItems.Count > 0)
                {
                    // The field is reset before summing so that each read starts fresh. Without
                    // the reset, every read would add the item amounts onto the previous total
                    // again.
                    mdbl_TotalCost = 0.0;

                    foreach (WC_InvoiceLineItem li in this.InvoiceLineItems)
                    {
                        // Each item's Amount is added as is, with no rounding and no quantity
                        // factor applied here, so the total can carry floating-point residue such
                        // as 0.30000000000000004 for 0.1 plus 0.2.
                        mdbl_TotalCost += li.Amount;
                    }
                }
                // The recomputed total is written straight to the field, so OnPropertyChanged is
                // not raised when the total moves because of item changes. Only an explicit
                // assignment through the setter notifies.
                return mdbl_TotalCost;
            }
            set
            {
                // An assigned total only survives while InvoiceLineItems is empty. Once any item
                // exists, the next read replaces it with the item sum.
                mdbl_TotalCost = value;

                OnPropertyChanged(new PropertyChangedEventArgs("TotalCost"));

            }
        }
        [WC_DataStructure(true)]
        public string ReferenceNum
        {
            get { return mstr_ReferenceNum; }
            set
            {
                mstr_ReferenceNum = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReferenceNum"));
            }
        }
        [WC_DataStructure(true)]
        public string Memo
        {
            get { return mstr_Memo; }
            set
            {
                mstr_Memo = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Memo"));
            }
        }
        [WC_DataStructure(true)]
        public string CustComments
        {
            get { return mstr_CustComments; }
            set
            {
                mstr_CustComments = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CustComments"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
            }
        }
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
            }
        }
        [WC_DataStructure(true)]
        public string ChangedBy
        {
            get { return mstr_ChangedBy; }
            set
            {
                mstr_ChangedBy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
            }
        }
        /// <summary>
        /// Setting Posted does not touch DatePosted, PostedBy or Batch_Posting. Callers must set
        /// each of these themselves; otherwise DatePosted keeps its construction-date default.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Posted
        {
            get { return mbol_Posted; }
            set
            {
                mbol_Posted = value;

                OnPropertyChanged(new PropertyChangedEventArgs("Posted"));
            }
        }
        [WC_DataStructure(true)]
        public DateTime DatePosted
        {
            get { return mdte_DatePosted; }
            set
            {
                mdte_DatePosted = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DatePosted"));
            }
        }
        [WC_DataStructure(true)]
        public string Batch_Creation
        {
            get { return mstr_Batch_Creation; }
            set
            {
                mstr_Batch_Creation = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Batch_Creation"));
            }
        }
        [WC_DataStructure(true)]
        public string Batch_Posting
        {
            get { return mstr_Batch_Posting; }
            set
            {
                mstr_Batch_Posting = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Batch_Posting"));
            }
        }
        /// <summary>
        /// Like Posted, this flag is separate from DateSent and SentBy, which keep their defaults
        /// unless they are assigned too.
        /// </summary>
        [WC_DataStructure(true)]
        public bool InvoiceSent
        {
            get { return mbol_InvoiceSent; }
            set
            {
                mbol_InvoiceSent = value;
                OnPropertyChanged(new PropertyChangedEventArgs("InvoiceSent"));
            }
        }
        [WC_DataStructure(true)]
        public DateTime DateSent
        {
            get { return mdte_DateSent; }
            set
            {
                mdte_DateSent = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateSent"));
            }
        }
        [WC_DataStructure(true)]
        public string SentBy
        {
            get { return mstr_SentBy; }
            set
            {
                mstr_SentBy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SentBy"));
            }
        }
        /// <summary>
        /// An integer, unlike Rep, which is a free-text string; the two are not connected here.
        /// </summary>
        [WC_DataStructure(true)]
        public Int32 CollectionRep
        {
            get { return mint_CollectionRep; }
            set
            {
                mint_CollectionRep = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CollectionRep"));
            }
        }
        [WC_DataStructure(true)]
        public string PostedBy
        {
            get { return mstr_PostedBy; }
            set
            {
                mstr_PostedBy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PostedBy"));
            }
        }
        [WC_DataStructure(true)]
        public Int32 CommunicateWithProfileID
        {
            get { return mint_CommunicateWithProfileID; }
            set
            {
                mint_CommunicateWithProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CommunicateWithProfileID"));
            }
        }
        [WC_DataStructure(true)]
        public bool ShowMessage
        {
            get { return mbol_ShowMessage; }
            set
            {
                mbol_ShowMessage = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ShowMessage"));
            }
        }
        [WC_DataStructure(true)]
        public bool ShowPayLink
        {
            get { return mbol_ShowPayLink; }
            set
            {
                mbol_ShowPayLink = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ShowPayLink"));
            }
        }
        [WC_DataStructure(true)]
        public bool DisableAccess
        {
            get { return mbol_DisableAccess; }
            set
            {
                mbol_DisableAccess = value;

                OnPropertyChanged(new PropertyChangedEventArgs("DisableAccess"));
            }
        }
        [WC_DataStructure(true)]
        public string NotificationMessage
        {
            get { return mstr_NotificationMessage; }
            set
            {
                mstr_NotificationMessage = value;
                OnPropertyChanged(new PropertyChangedEventArgs("NotificationMessage"));
            }
        }
        [WC_DataStructure(true)]
        public string TrackingNumber
        {
            get { return mstr_TrackingNumber; }
            set
            {
                mstr_TrackingNumber = value;
                OnPropertyChanged(new PropertyChangedEventArgs("TrackingNumber"));
            }
        }
        /// <summary>
        /// This is the last property carrying the attribute; it defaults to the construction date
        /// like the other DateTime fields.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime EstimatedCollectionDate
        {
            get { return mdte_EstimatedCollectionDate; }
            set
            {
                mdte_EstimatedCollectionDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EstimatedCollectionDate"));
            }
        }

        /// <summary>
        /// Not computed from TotalCost, AmountPaid or the discount, tax and shipping fields. It
        /// holds only what is assigned, starting at 0.
        /// </summary>
        public Double AdjustedAmountDue
        {
            get { return mdbl_AdjustedAmountDue; }
            set
            {
                mdbl_AdjustedAmountDue = value;

                // Uses the string overload of OnPropertyChanged rather than the
                // PropertyChangedEventArgs form used by the properties above.
                OnPropertyChanged("AdjustedAmountDue");
            }
        }

        /// <summary>
        /// Exposes the list itself, so items added or removed through this reference show up in
        /// TotalCost and InvoiceLineItemSummary on their next read.
        /// </summary>
        public List<WC_InvoiceLineItem> InvoiceLineItems
        {
            get { return mlst_InvoiceLineItems; }
            set
            {

                // Replaces the list reference without raising any notification, so bound listeners
                // are not told that TotalCost or the summary may now differ.
                mlst_InvoiceLineItems = value;
            }
        }

        /// <summary>
        /// Recomputed on every read and never stored. An empty item list gives "", and the class
        /// raises no change notification for this value.
        /// </summary>
        public string InvoiceLineItemSummary
        {
            get
            {
                string strSummary = "";

                foreach (WC_InvoiceLineItem lstLineItem in this.InvoiceLineItems)
                {
                    // Descr is trimmed, so a description made only of spaces counts as empty and
                    // falls back to Item below.
                    string Description = lstLineItem.Descr.Trim();
                    if (String.IsNullOrEmpty(Description.Trim()))
                    {
                        // When both Descr and Item are blank, the entry still appears with an
                        // empty label, for example " - 10".
                        Description = lstLineItem.Item.Trim();
                    }
                    // Tests whether anything has been written yet, rather than the loop index, so
                    // no comma is put before the first entry.
                    if (String.IsNullOrEmpty(strSummary.Trim()))
                    {
                        // Example: items (Descr "Labor ", Amount 10) and (Descr "", Item "PART1",
                        // Amount 4.256) give "Labor - 10, PART1 - 4.26". Math.Round keeps at most
                        // two decimals but ToString drops trailing zeros, so 10 shows as "10", and
                        // it uses the current culture's decimal separator.
                        strSummary = Description + " - " + System.Math.Round(lstLineItem.Amount, 2).ToString();
                    }
                    else
                    {
                        strSummary = strSummary + ", " + Description + " - " + System.Math.Round(lstLineItem.Amount, 2).ToString();
                    }
                }
                return strSummary;
            }
        }

        /// <summary>
        /// Defaults applied when each instance is constructed; every property above starts from
        /// these values until it is assigned.
        /// </summary>
        private int mint_InvoiceNum = 0;
        /// <summary>
        /// DateTime.Today is read once per field at construction, so every date on a new invoice is
        /// the same local date at midnight.
        /// </summary>
        private DateTime mdte_InvoiceDate = DateTime.Today;
        private Double mdbl_AmountPaid = 0.00;
        private Int32 mint_ProfileID = 0;
        private string mstr_BillToName = "";
        private string mstr_BillToAddress1 = "";
        private string mstr_BillToAddress2 = "";
        private string mstr_BillToCity = "";
        private string mstr_BillToState = "";
        private string mstr_BillToZip = "";
        private string mstr_BillToZipExt = "";
        private string mstr_ShipToName = "";
        private string mstr_ShipToAddress1 = "";
        private string mstr_ShipToAddress2 = "";
        private string mstr_ShipToCity = "";
        private string mstr_ShipToState = "";
        private string mstr_ShipToZip = "";
        private string mstr_ShipToZipExt = "";
        private string mstr_Attention = "";
        private DateTime mdte_DateDue = DateTime.Today;
        private string mstr_Terms = "";
        private string mstr_PO = "";
        private string mstr_Rep = "";
        private string mstr_ShipVia = "";
        private string mstr_DiscountType = "";
        private Double mdbl_DiscountAmount = 0.00;
        private string mstr_TaxType = "";
        private Double mdbl_TaxAmount = 0.00;
        private Double mdbl_ShippingCost = 0.00;
        /// <summary>
        /// Starting value for TotalCost while there are no line items; once items exist, the getter
        /// overwrites it.
        /// </summary>
        private Double mdbl_TotalCost = 0.00;
        private string mstr_ReferenceNum = "";
        private string mstr_Memo = "";
        private string mstr_CustComments = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_ChangedBy = "";
        private Boolean mbol_Posted = false;
        private DateTime mdte_DatePosted = DateTime.Today;
        private string mstr_Batch_Creation = "";
        private string mstr_Batch_Posting = "";
        private Boolean mbol_InvoiceSent = false;
        private DateTime mdte_DateSent = DateTime.Today;
        private string mstr_SentBy = "";
        private Int32 mint_CollectionRep = 0;
        private string mstr_PostedBy = "";
        private Int32 mint_CommunicateWithProfileID = 0;
        private Boolean mbol_ShowMessage = false;
        private Boolean mbol_ShowPayLink = false;
        private Boolean mbol_DisableAccess = false;
        private string mstr_NotificationMessage = "";
        private string mstr_TrackingNumber = "";
        private DateTime mdte_EstimatedCollectionDate = DateTime.Today;
        private Double mdbl_AdjustedAmountDue = 0.00;
        /// <summary>
        /// Starts as an empty list, so the TotalCost and summary loops have a list to read on a new
        /// instance.
        /// </summary>
        private List<WC_InvoiceLineItem> mlst_InvoiceLineItems = new List<WC_InvoiceLineItem>();

        #endregion
    }

}
