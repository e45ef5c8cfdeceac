/*
 * Holds one invoice line item as a set of properties. The stored columns carry
 * WC_DataStructure(true), while OrderDetailID, HasTaxLineItem, the three Adjusted amounts, the
 * child collections and the helper objects do not. Each attributed setter writes its backing field
 * and then calls OnPropertyChanged with a PropertyChangedEventArgs naming that property, so a
 * handler that runs during the notice already reads the new value. ProposedAmount is the only
 * computed member; it adds the Adjustments total to Amount. No member checks ranges, signs or date
 * order, so callers and whatever fills the object must keep those consistent.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using TeltaTia.Revenue;

namespace TeltaTia
{
    /// <summary>
    /// Inherits the OnPropertyChanged overloads it calls from WC_DataStructureBase. It declares no
    /// constructor, so every starting value comes from the field initializers below and is set
    /// again for each new instance.
    /// </summary>
    public class WC_InvoiceLineItem : WC_DataStructureBase
    {
        #region Class Scope Declaration
            //primary key
            private int     mint_LineItemID                 = 0;
            //LineItems belong to a an Invoice
            [WC_DataStructure(true)]
            public int LineItemID
            {
                get { return this.mint_LineItemID; }
                set { 
                    // Each attributed property follows this pattern: assign the field, then
                    // notify. The notice is sent on every set, even when the new value equals the
                    // old one, so a handler can run with nothing changed.
                    this.mint_LineItemID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("LineItemID"));
                    }
            }

            /// <summary>
            /// Zero is the starting value, as for every int key in this class, so an unassigned
            /// invoice link reads as 0 rather than as a missing value.
            /// </summary>
            private int     mint_InvoiceNum                 = 0;
            //LineItems belong to a an Invoice
            [WC_DataStructure(true)]
            public int InvoiceNum
            {
                get { return this.mint_InvoiceNum; }
                set { 
                    this.mint_InvoiceNum = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("InvoiceNum"));
                    }
            }

            /// <summary>
            /// Starts as an empty string, as does every string field in the class, but the setter
            /// takes any value, null included, and stores it as given.
            /// </summary>
            private string  mstr_Item                       = "";
            //Item name, often OrderDetail or Service if entered by the User
            [WC_DataStructure(true)]
            public string Item
            {
                get { return this.mstr_Item; }
                set { 
                    this.mstr_Item = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Item"));
                    }
            }

            private int     mint_ItemNum                    = 0;
            //Reference to the Number in the other fields orderdetails or services tables ect
            [WC_DataStructure(true)]
            public int ItemNum
            {
                get { return this.mint_ItemNum; }
                set { 
                    this.mint_ItemNum = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ItemNum"));
                    }
            }

            /// <summary>
            /// UnitPrice, Quantity, BasePrice, FlatFee and Amount are independent doubles; nothing
            /// in this class multiplies price by quantity or adds the fee. Setting UnitPrice to 10
            /// and Quantity to 3 leaves Amount unchanged until someone assigns 30 to it.
            /// </summary>
            private double  mdbl_UnitPrice                  = 0;
            //The price of one unit of the LineItem
            [WC_DataStructure(true)]
            public double UnitPrice
            {
                get { return this.mdbl_UnitPrice; }
                set { 
                    this.mdbl_UnitPrice = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("UnitPrice"));
                    }
            }

            private double  mdbl_Quantity                   = 0;
            //Used to calculate a final price whenmultiple units are bought
            [WC_DataStructure(true)]
            public double Quantity
            {
                get { return this.mdbl_Quantity; }
                set { 
                    this.mdbl_Quantity = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Quantity"));
                    }
            }

            private double  mdbl_BasePrice                  = 0;
            //The base price of the LineItme
            [WC_DataStructure(true)]
            public double BasePrice
            {
                get { return this.mdbl_BasePrice; }
                set { 
                    this.mdbl_BasePrice = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("BasePrice"));
                    }
            }

            private double  mdbl_FlatFee                    = 0;
            //Tax or other flat SaleItems and the fee attached to them
            [WC_DataStructure(true)]
            public double FlatFee
            {
                get { return this.mdbl_FlatFee; }
                set { 
                    this.mdbl_FlatFee = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("FlatFee"));
                    }
            }

            private string  mstr_Descr                      = "";
            //A descr for the SaleItem
            [WC_DataStructure(true)]
            public string Descr
            {
                get { return this.mstr_Descr; }
                set { 
                    this.mstr_Descr = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
                    }
            }

            /// <summary>
            /// Amount is the base that ProposedAmount builds on. Changing it raises a notice only
            /// for Amount, not for ProposedAmount.
            /// </summary>
            private double  mdbl_Amount                     = 0;
            //Final amount of the line item.
            [WC_DataStructure(true)]
            public double Amount
            {
                get { return this.mdbl_Amount; }
                set { 
                    this.mdbl_Amount = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Amount"));
                    }
            }

            /// <summary>
            /// Recomputed on every read from Amount and the current Adjustments list. It has no
            /// setter, no WC_DataStructure attribute and no notice of its own, so a bound view must
            /// read it again after Amount or the list changes.
            /// </summary>
            public double ProposedAmount
            {
                get
                {
                    // A null Adjustments list counts as 0, and Sum over an empty list also yields
                    // 0, so with no adjustments the result equals Amount. With Amount 100 and
                    // AdjustmentAmount values of -10 and 5, the result is 100 - 10 + 5 = 95.
                    return this.mdbl_Amount + (this.mlst_Adjustments == null ? 0 : this.mlst_Adjustments.Sum(x => x.AdjustmentAmount));
                }
                
            }


            private bool    mbol_Taxable                    = false;
            //Weather it is taxable
            [WC_DataStructure(true)]
            public bool Taxable
            {
                get { return this.mbol_Taxable; }
                set { 
                    this.mbol_Taxable = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Taxable"));
                    }
            }

            private string  mstr_Options                    = "";
            //Optional additions to the SaleItem selected by the user if nessessary
            [WC_DataStructure(true)]
            public string Options
            {
                get { return this.mstr_Options; }
                set { 
                    this.mstr_Options = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Options"));
                    }
            }

            /// <summary>
            /// DateTime.Today is read when each instance is built. Every DateTime field in this
            /// class therefore starts at the local date of creation with a midnight time, and keeps
            /// it until something assigns another value.
            /// </summary>
            private DateTime mdte_DateCreated                 = DateTime.Today;
            [WC_DataStructure(true)]
            public DateTime DateCreated
            {
                get { return this.mdte_DateCreated; }
                set { 
                    this.mdte_DateCreated = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
                    }
            }

            /// <summary>
            /// DateChanged is not updated by any setter here; it changes only when assigned
            /// directly, so editing other properties leaves it at its earlier value.
            /// </summary>
            private DateTime mdte_DateChanged                 = DateTime.Today;
            [WC_DataStructure(true)]
            public DateTime DateChanged
            {
                get { return this.mdte_DateChanged; }
                set { 
                    this.mdte_DateChanged = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
                    }
            }

            private string  mstr_ChangedBy                  = "";
            [WC_DataStructure(true)]
            public string ChangedBy
            {
                get { return this.mstr_ChangedBy; }
                set { 
                    this.mstr_ChangedBy = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
                    }
            }

            private int     mint_SoldBy                     = 0;
            //Profile ID of the Volunteer Sales Person who sold this item
            [WC_DataStructure(true)]
            public int SoldBy
            {
                get { return this.mint_SoldBy; }
                set { 
                    this.mint_SoldBy = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("SoldBy"));
                    }
            }

            /// <summary>
            /// The apply date starts on the creation day like the other dates. It is not tied to
            /// DateCreated or to the service period, so each must be set on its own.
            /// </summary>
            private DateTime mdte_ApplyDate                   = DateTime.Today;
            //Accounting Date - Date payment is to be applied to.  Payment will show in accounting records
            [WC_DataStructure(true)]
            public DateTime ApplyDate
            {
                get { return this.mdte_ApplyDate; }
                set { 
                    this.mdte_ApplyDate = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ApplyDate"));
                    }
            }

            private DateTime mdte_ServicePeriod_StartPeriod   = DateTime.Today;
            //Start Date for what the item is good for
            [WC_DataStructure(true)]
            public DateTime ServicePeriod_StartPeriod
            {
                get { return this.mdte_ServicePeriod_StartPeriod; }
                set { 
                    this.mdte_ServicePeriod_StartPeriod = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ServicePeriod_StartPeriod"));
                    }
            }

            /// <summary>
            /// Both service-period dates start on the same day, and nothing checks that the end is
            /// not before the start.
            /// </summary>
            private DateTime mdte_ServicePeriod_EndPeriod     = DateTime.Today;
            // End date for what the item is good for
            [WC_DataStructure(true)]
            public DateTime ServicePeriod_EndPeriod
            {
                get { return this.mdte_ServicePeriod_EndPeriod; }
                set { 
                    this.mdte_ServicePeriod_EndPeriod = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ServicePeriod_EndPeriod"));
                    }
            }

            /// <summary>
            /// CommissionPercent and CommissionAmount are stored separately; no code here derives
            /// the amount from the percent, so setting one leaves the other unchanged.
            /// </summary>
            private double  mdbl_CommissionPercent          = 0;   //Only Casino uses this field
            [WC_DataStructure(true)]
            public double CommissionPercent
            {
                get { return this.mdbl_CommissionPercent; }
                set { 
                    this.mdbl_CommissionPercent = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CommissionPercent"));
                    }
            }

            private double  mdbl_CommissionAmount           = 0;  //Only Casino uses this
            [WC_DataStructure(true)]
            public double CommissionAmount
            {
                get { return this.mdbl_CommissionAmount; }
                set { 
                    this.mdbl_CommissionAmount = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CommissionAmount"));
                    }
            }

            /// <summary>
            /// EventSignUpID, BillingID, PledgeID, ProjectID and eCommerceItemID all start at 0.
            /// The class does not check how many of them are nonzero at once, or that any of them
            /// is.
            /// </summary>
            private int     mint_EventSignUpID              = 0;
            [WC_DataStructure(true)]
            public int EventSignUpID
            {
                get { return this.mint_EventSignUpID; }
                set { 
                    this.mint_EventSignUpID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("EventSignUpID"));
                    }
            }

            private int     mint_BillingID                  = 0;
            [WC_DataStructure(true)]
            public int BillingID
            {
                get { return this.mint_BillingID; }
                set { 
                    this.mint_BillingID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("BillingID"));
                    }
            }

            private int     mint_PledgeID                   = 0;
            [WC_DataStructure(true)]
            public int PledgeID
            {
                get { return this.mint_PledgeID; }
                set { 
                    this.mint_PledgeID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PledgeID"));
                    }
            }

            private int     mint_ProjectID                  = 0;
            [WC_DataStructure(true)]
            public int ProjectID
            {
                get { return this.mint_ProjectID; }
                set { 
                    this.mint_ProjectID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ProjectID"));
                    }
            }

            private int     mint_eCommerceItemID            = 0;
            [WC_DataStructure(true)]
            public int eCommerceItemID
            {
                get { return this.mint_eCommerceItemID; }
                set { 
                    this.mint_eCommerceItemID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("eCommerceItemID"));
                    }
            }

            /// <summary>
            /// Posted, DatePosted, PostedBy and Batch_Posting are set independently. DatePosted
            /// already holds the creation date while Posted is still false, so read Posted before
            /// relying on the date.
            /// </summary>
            private Boolean mbol_Posted                     = false;
            //Posted flag to determine if it has been posted for accounting
            [WC_DataStructure(true)]
            public Boolean Posted
            {
                get { return this.mbol_Posted; }
                set { 
                    this.mbol_Posted = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Posted"));
                    }
            }

            private DateTime mdte_DatePosted                  = DateTime.Today;
            [WC_DataStructure(true)]
            public DateTime DatePosted
            {
                get { return this.mdte_DatePosted; }
                set { 
                    this.mdte_DatePosted = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("DatePosted"));
                    }
            }

            /// <summary>
            /// Both batch labels start empty and are free text; no format is checked.
            /// </summary>
            private string  mstr_Batch_Creation             = "";
            [WC_DataStructure(true)]
            public string Batch_Creation
            {
                get { return this.mstr_Batch_Creation; }
                set { 
                    this.mstr_Batch_Creation = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Batch_Creation"));
                    }
            }

            private string  mstr_Batch_Posting              = "";
            [WC_DataStructure(true)]
            public string Batch_Posting
            {
                get { return this.mstr_Batch_Posting; }
                set { 
                    this.mstr_Batch_Posting = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Batch_Posting"));
                    }
            }

            private string  mstr_PostedBy                    = "";
            [WC_DataStructure(true)]
            public string PostedBy
            {
                get { return this.mstr_PostedBy; }
                set { 
                    this.mstr_PostedBy = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PostedBy"));
                    }
            }

            /// <summary>
            /// Starts at 0 and is stored and notified like the other keys; no code here relates it
            /// to SoldBy.
            /// </summary>
            private int     mint_SalesID                     = 0;
            [WC_DataStructure(true)]
            public int SalesID
            {
                get { return this.mint_SalesID; }
                set { 
                    this.mint_SalesID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("SalesID"));
                    }
            }

            /// <summary>
            /// A tax line points back to the line it taxes through this id. HasTaxLineItem on the
            /// taxed line is a separate flag, and nothing in this class keeps the two in step.
            /// </summary>
            private int     mint_TaxAppliedToLineItemID     = 0;
            // Tax Line Items will have a non zero at this point
            [WC_DataStructure(true)]
            public int TaxAppliedToLineItemID
            {
                get { return this.mint_TaxAppliedToLineItemID; }
                set { 
                    this.mint_TaxAppliedToLineItemID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("TaxAppliedToLineItemID"));
                    }
            }

            /// <summary>
            /// Unlike the members above, it has no WC_DataStructure attribute, and its setter
            /// stores the value without sending any change notice.
            /// </summary>
            private int     mint_OrderDetailID              = 0;
            //Reference to products in orderdetails table
            public int OrderDetailID
            {
                get { return this.mint_OrderDetailID; }
                set { this.mint_OrderDetailID = value; }
            }

            /// <summary>
            /// Plain flag with no attribute and no notice. It is never set from
            /// TaxAppliedToLineItemID, so whoever builds the line items must set it.
            /// </summary>
            private Boolean mbol_HasTaxLineItem = false;
        //Is there a tax line item for this line item?
            public Boolean HasTaxLineItem
            {
                get { return this.mbol_HasTaxLineItem; }
                set { this.mbol_HasTaxLineItem = value; }
            }

            /// <summary>
            /// The three Adjusted amounts call the string overload of OnPropertyChanged instead of
            /// passing a PropertyChangedEventArgs, and none carries the attribute. Nothing here
            /// derives them from Amount, ProposedAmount or the lists, so they keep whatever was
            /// last assigned.
            /// </summary>
            private double  mdbl_AdjustedAmountDue              = 0;  //Computed at execution of the SP, not persisted
            //When Stored Procedures have executed, this will have the Amount after accounting for InvoicePayments and Adjustments
            public double AdjustedAmountDue
            {
                get { return this.mdbl_AdjustedAmountDue; }
                set { 
                    this.mdbl_AdjustedAmountDue = value;
                    OnPropertyChanged("AdjustedAmountDue");
                    }
            }

            private double  mdbl_AdjustedPaymentAmount          = 0;  //Computed at execution of the SP, not persisted
            //The InvoicePayments applied to this line item after their Adjustments
            public double AdjustedPaymentAmount
            {
                get { return this.mdbl_AdjustedPaymentAmount; }
                set { 
                    this.mdbl_AdjustedPaymentAmount = value;
                    OnPropertyChanged("AdjustedPaymentAmount");
                    }
            }

            private double  mdbl_AdjustedLineItemAmount         = 0;  //Computed at execution of the SP, not persisted
            //The Amount of this line item after its Adjustments
            public double AdjustedLineItemAmount
            {
                get { return this.mdbl_AdjustedLineItemAmount; }
                set { 
                    this.mdbl_AdjustedLineItemAmount = value;
                    OnPropertyChanged("AdjustedLineItemAmount");
                    }
            }

            /// <summary>
            /// Starts as an empty list so callers can add payments without a null check. The setter
            /// accepts any list, null included, and sends no notice. The getter returns the stored
            /// list itself, so adding through it changes this object.
            /// </summary>
            private List<WC_InvoicePayment> mlst_InvoicePayments = new List<WC_InvoicePayment>();
            
            public List<WC_InvoicePayment> InvoicePayments
            {
                get { return this.mlst_InvoicePayments; }
                set { this.mlst_InvoicePayments = value; }
            }


            /// <summary>
            /// ProposedAmount reads this list. Starting it empty rather than null gives a zero
            /// adjustment total; replacing or changing the list sends no notice for either
            /// property.
            /// </summary>
            private List<WC_Adjustment> mlst_Adjustments = new List<WC_Adjustment>();
            
            public List<WC_Adjustment> Adjustments
            {
                get { return this.mlst_Adjustments; }
                set { this.mlst_Adjustments = value; }
            }

            /// <summary>
            /// Each line item builds its own WC_Payment at construction, so items never share one
            /// unless a caller assigns the same object to several. The setter replaces the
            /// reference and notifies by name.
            /// </summary>
            private WC_Payment mobj_PaymentObjectToUseWhenCreatingInvoicePayments = new WC_Payment();
            public WC_Payment PaymentObjectToUseWhenCreatingInvoicePayments
            {
                get { return this.mobj_PaymentObjectToUseWhenCreatingInvoicePayments; }
                set { this.mobj_PaymentObjectToUseWhenCreatingInvoicePayments = value;
                OnPropertyChanged("PaymentObjectToUseWhenCreatingInvoicePayments");
                }
            }

            /// <summary>
            /// Also created fresh for each line item and replaced, with a notice, only through the
            /// setter.
            /// </summary>
            private WC_RevenueItem mobj_RevenueItem = new WC_RevenueItem();

            public WC_RevenueItem RevenueItem
            {
                get { return mobj_RevenueItem; }
                set { mobj_RevenueItem = value;
                OnPropertyChanged("RevenueItem");
                }
            }

            /// <summary>
            /// Both auto-properties start at 0, carry no attribute and send no notice when set.
            /// </summary>
            public int CreatedByOptionalReveneuItemId { get; set; }
            public int PaymentTypeIdToUse { get; set; }

            /// <summary>
            /// Has no initializer, unlike the two List fields, so it stays null until assigned.
            /// Callers must check for null before enumerating it.
            /// </summary>
            private IEnumerable<WC_InvoiceLineItemOptionalRevenueItem> mobj_InvoiceLineItemOptionalRevenueItems;
            public IEnumerable<WC_InvoiceLineItemOptionalRevenueItem> InvoiceLineItemOptionalRevenueItems
            {
                get { return mobj_InvoiceLineItemOptionalRevenueItems; }
                set
                {
                    mobj_InvoiceLineItemOptionalRevenueItems = value;
                    OnPropertyChanged("InvoiceLineItemOptionalRevenueItems");
                }
        }
        #endregion Class Scope Declarations 
    }
}
