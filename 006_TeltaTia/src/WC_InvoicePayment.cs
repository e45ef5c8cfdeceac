/*
 * Holds one payment applied to an invoice. It carries keys that tie it to a payment header, an
 * invoice and an invoice line item, along with dates, type and amount, posting and batch data, and
 * card and billing strings. Each attributed property stores its value and then calls
 * OnPropertyChanged with a PropertyChangedEventArgs naming itself, the same pattern the line item
 * class uses. PaymentHeader and Adjustments are plain references with no attribute and no notice,
 * and both start as null. The class does no arithmetic or validation; every value is kept exactly
 * as assigned.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using TeltaTia.Revenue;

namespace TeltaTia
{
    /// <summary>
    /// Gets OnPropertyChanged from WC_DataStructureBase. With no constructor, all defaults come
    /// from the field initializers, and each instance gets its own.
    /// </summary>
    public class WC_InvoicePayment : WC_DataStructureBase
    {
        #region Class Scope Declarations
            //primary key
            private int mint_PaymentID                      =   0;
            /// <summary>
            /// The key starts at 0, so a newly built payment has 0 as its id until one is assigned.
            /// </summary>
            [WC_DataStructure(true)]
            public int PaymentID
            {
                get { return this.mint_PaymentID; }
                set { 
                    // Assigns first, then notifies, so handlers see the new id. As with every
                    // attributed setter here, the notice is sent even when the value is unchanged.
                    this.mint_PaymentID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PaymentID"));
                    }
            }
            //associated header
            private int mint_PaymentHeaderID                 =   0;
            /// <summary>
            /// The numeric header key is stored apart from the PaymentHeader object below.
            /// Assigning one does not update the other.
            /// </summary>
            [WC_DataStructure(true)]
            public int PaymentHeaderID
            {
                get { return this.mint_PaymentHeaderID; }
                set { 
                    this.mint_PaymentHeaderID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PaymentHeaderID"));
                    }
            }
            //associated invoice
            private int mint_InvoiceNumber                  =   0;
            [WC_DataStructure(true)]
            public int InvoiceNumber
            {
                get { return this.mint_InvoiceNumber; }
                set { 
                    this.mint_InvoiceNumber = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("InvoiceNumber"));
                    }
            }
            //associated invoice line item
            private int mint_InvoiceLineItemID              =   0;
            /// <summary>
            /// Nothing in this class or in WC_InvoiceLineItem keeps this id in step with which line
            /// item's InvoicePayments list holds the object. Adding the payment to a list does not
            /// set this id, and setting the id does not add it to any list.
            /// </summary>
            [WC_DataStructure(true)]
            public int InvoiceLineItemID
            {
                get { return this.mint_InvoiceLineItemID; }
                set { 
                    this.mint_InvoiceLineItemID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("InvoiceLineItemID"));
                    }
            }

            /// <summary>
            /// Starts at 0, like the other keys, and is stored as given; no code here reads it or
            /// checks it against PaymentID.
            /// </summary>
            private int mint_AppliedFromUnappliedPaymentID  = 0;
            [WC_DataStructure(true)]
            public int AppliedFromUnappliedPaymentID
            {
                get { return this.mint_AppliedFromUnappliedPaymentID; }
                set { 
                    this.mint_AppliedFromUnappliedPaymentID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("AppliedFromUnappliedPaymentID"));
                    }
            }
            //profile id of user on whos behalf this payment was made
            private int mint_ProfileID                      =   0;
            /// <summary>
            /// Starts at 0, and no check ties it to the invoice or header keys.
            /// </summary>
            [WC_DataStructure(true)]
            public int ProfileID
            {
                get { return this.mint_ProfileID; }
                set { 
                    this.mint_ProfileID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
                    }
            }

            /// <summary>
            /// PaymentDate and ApplyDate both take the local date at construction, with a midnight
            /// time, and are set independently. Changing one never moves the other.
            /// </summary>
            private DateTime mdte_PaymentDate                 = DateTime.Today;
            [WC_DataStructure(true)]
            public DateTime PaymentDate
            {
                get { return this.mdte_PaymentDate; }
                set { 
                    this.mdte_PaymentDate = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PaymentDate"));
                    }
            }

            private DateTime mdte_ApplyDate                   = DateTime.Today;
            [WC_DataStructure(true)]
            public DateTime ApplyDate
            {
                get { return this.mdte_ApplyDate; }
                set { 
                    this.mdte_ApplyDate = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ApplyDate"));
                    }
            }

            /// <summary>
            /// PaymentTypeID and the PaymentType string are separate fields, and no code here keeps
            /// the number and the text consistent.
            /// </summary>
            private int mint_PaymentTypeID                  = 0;
            [WC_DataStructure(true)]
            public int PaymentTypeID
            {
                get { return this.mint_PaymentTypeID; }
                set { 
                    this.mint_PaymentTypeID = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PaymentTypeID"));
                    }
            }
            
            private string mstr_PaymentType                 = "";
            [WC_DataStructure(true)]
            public string PaymentType
            {
                get { return this.mstr_PaymentType; }
                set { 
                    this.mstr_PaymentType = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PaymentType"));
                    }
            }
            
            /// <summary>
            /// Stored as a double with no sign or range check. Zero and negative values are
            /// accepted as they are.
            /// </summary>
            private double mdbl_Amount                      = 0;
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
            /// Refno and CheckNum are free-text strings that start empty. They are not checked
            /// against PaymentType.
            /// </summary>
            private string mstr_Refno                       = "";
            [WC_DataStructure(true)]
            public string Refno
            {
                get { return this.mstr_Refno; }
                set { 
                    this.mstr_Refno = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Refno"));
                    }
            }

            private string mstr_CheckNum                    = "";
            [WC_DataStructure(true)]
            public string CheckNum
            {
                get { return this.mstr_CheckNum; }
                set { 
                    this.mstr_CheckNum = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CheckNum"));
                    }
            }

            private string mstr_Notes                       = "";
            [WC_DataStructure(true)]
            public string Notes
            {
                get { return this.mstr_Notes; }
                set { 
                    this.mstr_Notes = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Notes"));
                    }
            }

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
            /// DateChanged and ChangedBy are not touched by any other setter. They change only when
            /// assigned directly.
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

            private string mstr_ChangedBy                   = "";
            [WC_DataStructure(true)]
            public string ChangedBy
            {
                get { return this.mstr_ChangedBy; }
                set { 
                    this.mstr_ChangedBy = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
                    }
            }

            /// <summary>
            /// Posted starts false while DatePosted already holds the creation date, so read Posted
            /// before relying on DatePosted or PostedBy.
            /// </summary>
            private bool mbol_Posted                        = false;
            [WC_DataStructure(true)]
            public bool Posted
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
            /// The creation and posting batch labels start empty, take any text and have no link to
            /// the posted flag.
            /// </summary>
            private string mstr_Batch_Creation              = "";
            [WC_DataStructure(true)]
            public string Batch_Creation
            {
                get { return this.mstr_Batch_Creation; }
                set { 
                    this.mstr_Batch_Creation = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Batch_Creation"));
                    }
            }

            private string mstr_Batch_Posting               = "";
            [WC_DataStructure(true)]
            public string Batch_Posting
            {
                get { return this.mstr_Batch_Posting; }
                set { 
                    this.mstr_Batch_Posting = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("Batch_Posting"));
                    }
            }

            /// <summary>
            /// Free text that starts empty; nothing here compares it with PaymentType or
            /// PaymentTypeID.
            /// </summary>
            private string mstr_PaymentSource               = "";
            [WC_DataStructure(true)]
            public string PaymentSource
            {
                get { return this.mstr_PaymentSource; }
                set { 
                    this.mstr_PaymentSource = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PaymentSource"));
                    }
            }

            /// <summary>
            /// The card and billing fields are plain strings that start empty, and they follow the
            /// same store-then-notify pattern as the rest. The class applies no format or length
            /// check, so values reach the fields exactly as given.
            /// </summary>
            private string mstr_CC_CreditCardNum   = "";
            [WC_DataStructure(true)]
            public string CC_CreditCardNum
            {
                get { return this.mstr_CC_CreditCardNum; }
                set { 
                    this.mstr_CC_CreditCardNum = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_CreditCardNum"));
                    }
            }

            private string mstr_CC_ValidThrough = "";
            [WC_DataStructure(true)]
            public string CC_ValidThrough
            {
                get { return this.mstr_CC_ValidThrough; }
                set { 
                    this.mstr_CC_ValidThrough = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_ValidThrough"));
                    }
            }

            private string mstr_CC_NameOnCard = "";
            [WC_DataStructure(true)]
            public string CC_NameOnCard
            {
                get { return this.mstr_CC_NameOnCard; }
                set { 
                    this.mstr_CC_NameOnCard = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_NameOnCard"));
                    }
            }

            private string mstr_CC_BillingAddress1 = "";
            [WC_DataStructure(true)]
            public string CC_BillingAddress1
            {
                get { return this.mstr_CC_BillingAddress1; }
                set { 
                    this.mstr_CC_BillingAddress1 = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingAddress1"));
                    }
            }

            private string mstr_CC_BillingAddress2 = "";
            [WC_DataStructure(true)]
            public string CC_BillingAddress2
            {
                get { return this.mstr_CC_BillingAddress2; }
                set { 
                    this.mstr_CC_BillingAddress2 = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingAddress2"));
                    }
            }

            private string mstr_CC_BillingCity = "";
            [WC_DataStructure(true)]
            public string CC_BillingCity
            {
                get { return this.mstr_CC_BillingCity; }
                set { 
                    this.mstr_CC_BillingCity = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingCity"));
                    }
            }

            private string mstr_CC_BillingState = "";
            [WC_DataStructure(true)]
            public string CC_BillingState
            {
                get { return this.mstr_CC_BillingState; }
                set { 
                    this.mstr_CC_BillingState = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingState"));
                    }
            }

            /// <summary>
            /// Zip and its extension are kept as two separate strings; neither is joined to nor
            /// split from the other here.
            /// </summary>
            private string mstr_CC_BillingZip  = "";
            [WC_DataStructure(true)]
            public string CC_BillingZip
            {
                get { return this.mstr_CC_BillingZip; }
                set { 
                    this.mstr_CC_BillingZip = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingZip"));
                    }
            }

            private string mstr_CC_BillingZipExt = "";
            [WC_DataStructure(true)]
            public string CC_BillingZipExt
            {
                get { return this.mstr_CC_BillingZipExt; }
                set { 
                    this.mstr_CC_BillingZipExt = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingZipExt"));
                    }
            }

            private string mstr_CC_PIN = "";
            [WC_DataStructure(true)]
            public string CC_PIN
            {
                get { return this.mstr_CC_PIN; }
                set { 
                    this.mstr_CC_PIN = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_PIN"));
                    }
            }

            private string mstr_CC_PhoneNum = "";
            [WC_DataStructure(true)]
            public string CC_PhoneNum
            {
                get { return this.mstr_CC_PhoneNum; }
                set { 
                    this.mstr_CC_PhoneNum = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("CC_PhoneNum"));
                    }
            }

            private string mstr_PostedBy                    = "";
            [WC_DataStructure(true)]
            public string PostedBy
            {
                get { return this.mstr_PostedBy; }
                set { 
                    this.mstr_PostedBy = value;
                    OnPropertyChanged(new PropertyChangedEventArgs("PostedBy"));
                    }
            }
            
            //Header object for this invoice
            private  WC_PaymentHeader mobj_PaymentHeader = null;
            /// <summary>
            /// Starts null and carries no attribute. Its setter sends no notice, and it is not kept
            /// in step with PaymentHeaderID, so code using it must check for null.
            /// </summary>
            public WC_PaymentHeader PaymentHeader
            {
                get { return this.mobj_PaymentHeader; }
                set { this.mobj_PaymentHeader = value; }
            }

            /// <summary>
            /// Starts null, unlike WC_InvoiceLineItem.Adjustments, which starts as an empty list.
            /// Callers must check for null before enumerating it or adding to it, and the setter
            /// sends no notice.
            /// </summary>
            private List<WC_Adjustment> mlst_Adjustments = null;
            public List<WC_Adjustment> Adjustments
            {
                get { return this.mlst_Adjustments; }
                set { this.mlst_Adjustments = value; }
            }


        #endregion Class Scope Declarations
    }
}
