/*
 * Holds one advertising campaign order as a flat set of fields plus a list of its line items, for
 * other code to fill, read and watch for changes. Each property marked with the WC_DataStructure
 * attribute works the same way. Its getter returns a private backing field. Its setter first
 * stores the new value and then passes a PropertyChangedEventArgs naming the property to the
 * inherited OnPropertyChanged, so a handler that reads the property back sees the new value.
 * Setters compare nothing, so assigning the same value again still raises a notification.
 * OrderDetails is the exception: it has no attribute and raises no notification.
 */
using System;
using System.ComponentModel;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// Adds only state and accessors to WC_DataStructureBase, whose OnPropertyChanged every
    /// attributed setter calls; the class validates nothing, so any value of the right type is
    /// accepted and stored exactly as given.
    /// </summary>
    public class WC_AdCampaignOrder : WC_DataStructureBase
    {
        #region "Variables"

        /// <summary>
        /// Integer fields start at 0 and string fields at the empty string, so a new order has no
        /// null text until a caller assigns null, which the setters accept without complaint.
        /// </summary>
        int mint_OrderID = 0;
        int mint_AdCampaignID = 0;
        int mint_SoldBy = 0;
        string mstr_OrgName = "";
        string mstr_BusinessCategory = "";
        string mstr_ContactPerson = "";
        string mstr_Title = "";
        string mstr_Address1 = "";
        string mstr_Address2 = "";
        string mstr_City = "";
        string mstr_State = "";
        string mstr_Zip = "";
        string mstr_Phone = "";
        string mstr_Fax = "";
        string mstr_Mobile = "";
        string mstr_Email = "";
        string mstr_Website = "";
        /// <summary>
        /// An integer code with no range check; what each number means is decided outside this
        /// class, and an unrecognised number is stored unchanged.
        /// </summary>
        int mint_PaymentType = 0;
        string mstr_CardType = "";
        string mstr_CardNumber = "";
        string mstr_NameOnCard = "";
        string mstr_PIN = "";
        /// <summary>
        /// Card expiry is kept as two separate integers with no range or consistency check, so a
        /// month of 13 is stored as given; code that combines them with new DateTime(year, month,
        /// 1) will throw ArgumentOutOfRangeException for such a month.
        /// </summary>
        int mint_ValidThruMonth = 0;
        int mint_ValidThruYear = 0;
        /// <summary>
        /// A second address and phone set kept apart from Address1 through Phone; nothing copies
        /// one set into the other, so each must be filled on its own.
        /// </summary>
        string mstr_CC_Address1 = "";
        string mstr_CC_Address2 = "";
        string mstr_CC_City = "";
        string mstr_CC_State = "";
        string mstr_CC_Zip = "";
        string mstr_CC_Phone = "";
        string mstr_CheckNumber = "";
        int mint_InvoiceNum = 0;
        int mint_ClientProfileID = 0;
        int mint_ProfileID = 0;
        string mstr_Comments = "";
        /// <summary>
        /// Amounts are stored as double, a binary floating type, so adding 0.1 and 0.2 yields
        /// 0.30000000000000004; any rounding is left to the code that totals or displays them.
        /// </summary>
        double mdbl_Tax = 0;
        double mdbl_InitialPayment = 0;
        /// <summary>
        /// DateTime.Today is read once per instance when the field initializer runs, so a new
        /// order's date is local midnight of the day the object was built, and an object kept past
        /// midnight still holds the earlier day.
        /// </summary>
        DateTime mdte_OrderDate = System.DateTime.Today;
        string mstr_AdContactPerson = "";
        string mstr_AdContactTitle = "";
        string mstr_AdContactPhone = "";
        string mstr_AdContactEmail = "";
        /// <summary>
        /// Free text; nothing here ties it to the numeric OrderStatusID of WC_AdCampaignOrderStatus
        /// or checks it against a known set.
        /// </summary>
        string mstr_Status = "";
        string mstr_Notes = "";
        int mint_AssignedTo = 0;

        /// <summary>
        /// Created empty for each order, so OrderDetails is non-null on a new object; each detail
        /// carries its own OrderID, which nothing here sets from this order's OrderID.
        /// </summary>
        private List<TeltaTia.WC_AdCampaignOrderDetails> mlst_OrderDetails = new List<WC_AdCampaignOrderDetails>();

        #endregion

        /// <summary>
        /// Does no work of its own; C# runs the field initializers above before the base
        /// constructor, so every default, including OrderDate, is in place once the object is
        /// built.
        /// </summary>
        public WC_AdCampaignOrder() : base()
        { }

        #region "Properties"

        /// <summary>
        /// The setter order used by every attributed property below is to assign the field and then
        /// notify with the property name as a string literal. That literal must exactly match the
        /// property name; renaming one without the other makes listeners that filter by name miss
        /// the change.
        /// </summary>
        [WC_DataStructure(true)]
        public int OrderID
        {
            get { return mint_OrderID; }
            set { mint_OrderID = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderID")); }
        }

        [WC_DataStructure(true)]
        public int AdCampaignID
        {
            get { return mint_AdCampaignID; }
            set { mint_AdCampaignID = value; OnPropertyChanged(new PropertyChangedEventArgs("AdCampaignID")); }
        }

        [WC_DataStructure(true)]
        public int SoldBy
        {
            get { return mint_SoldBy; }
            set { mint_SoldBy = value; OnPropertyChanged(new PropertyChangedEventArgs("SoldBy")); }
        }

        [WC_DataStructure(true)]
        public string OrgName
        {
            get { return mstr_OrgName; }
            set { mstr_OrgName = value; OnPropertyChanged(new PropertyChangedEventArgs("OrgName")); }
        }

        [WC_DataStructure(true)]
        public string BusinessCategory
        {
            get { return mstr_BusinessCategory; }
            set { mstr_BusinessCategory = value; OnPropertyChanged(new PropertyChangedEventArgs("BusinessCategory")); }
        }

        [WC_DataStructure(true)]
        public string ContactPerson
        {
            get { return mstr_ContactPerson; }
            set { mstr_ContactPerson = value; OnPropertyChanged(new PropertyChangedEventArgs("ContactPerson")); }
        }

        [WC_DataStructure(true)]
        public string Title
        {
            get { return mstr_Title; }
            set { mstr_Title = value; OnPropertyChanged(new PropertyChangedEventArgs("Title")); }
        }

        [WC_DataStructure(true)]
        public string Address1
        {
            get { return mstr_Address1; }
            set { mstr_Address1 = value; OnPropertyChanged(new PropertyChangedEventArgs("Address1")); }
        }

        [WC_DataStructure(true)]
        public string Address2
        {
            get { return mstr_Address2; }
            set { mstr_Address2 = value; OnPropertyChanged(new PropertyChangedEventArgs("Address2")); }
        }

        [WC_DataStructure(true)]
        public string City
        {
            get { return mstr_City; }
            set { mstr_City = value; OnPropertyChanged(new PropertyChangedEventArgs("City")); }
        }

        [WC_DataStructure(true)]
        public string State
        {
            get { return mstr_State; }
            set { mstr_State = value; OnPropertyChanged(new PropertyChangedEventArgs("State")); }
        }

        [WC_DataStructure(true)]
        public string Zip
        {
            get { return mstr_Zip; }
            set { mstr_Zip = value; OnPropertyChanged(new PropertyChangedEventArgs("Zip")); }
        }

        [WC_DataStructure(true)]
        public string Phone
        {
            get { return mstr_Phone; }
            set { mstr_Phone = value; OnPropertyChanged(new PropertyChangedEventArgs("Phone")); }
        }

        [WC_DataStructure(true)]
        public string Fax
        {
            get { return mstr_Fax; }
            set { mstr_Fax = value; OnPropertyChanged(new PropertyChangedEventArgs("Fax")); }
        }

        [WC_DataStructure(true)]
        public string Mobile
        {
            get { return mstr_Mobile; }
            set { mstr_Mobile = value; OnPropertyChanged(new PropertyChangedEventArgs("Mobile")); }
        }

        [WC_DataStructure(true)]
        public string Email
        {
            get { return mstr_Email; }
            set { mstr_Email = value; OnPropertyChanged(new PropertyChangedEventArgs("Email")); }
        }

        [WC_DataStructure(true)]
        public string Website
        {
            get { return mstr_Website; }
            set { mstr_Website = value; OnPropertyChanged(new PropertyChangedEventArgs("Website")); }
        }

        [WC_DataStructure(true)]
        public int PaymentType
        {
            get { return mint_PaymentType; }
            set { mint_PaymentType = value; OnPropertyChanged(new PropertyChangedEventArgs("PaymentType")); }
        }

        [WC_DataStructure(true)]
        public string CardType
        {
            get { return mstr_CardType; }
            set { mstr_CardType = value; OnPropertyChanged(new PropertyChangedEventArgs("CardType")); }
        }

        [WC_DataStructure(true)]
        public string CardNumber
        {
            get { return mstr_CardNumber; }
            set { mstr_CardNumber = value; OnPropertyChanged(new PropertyChangedEventArgs("CardNumber")); }
        }

        [WC_DataStructure(true)]
        public string NameOnCard
        {
            get { return mstr_NameOnCard; }
            set { mstr_NameOnCard = value; OnPropertyChanged(new PropertyChangedEventArgs("NameOnCard")); }
        }

        [WC_DataStructure(true)]
        public string PIN
        {
            get { return mstr_PIN; }
            set { mstr_PIN = value; OnPropertyChanged(new PropertyChangedEventArgs("PIN")); }
        }

        [WC_DataStructure(true)]
        public int ValidThruMonth
        {
            get { return mint_ValidThruMonth; }
            set { mint_ValidThruMonth = value; OnPropertyChanged(new PropertyChangedEventArgs("ValidThruMonth")); }
        }

        [WC_DataStructure(true)]
        public int ValidThruYear
        {
            get { return mint_ValidThruYear; }
            set { mint_ValidThruYear = value; OnPropertyChanged(new PropertyChangedEventArgs("ValidThruYear")); }
        }

        [WC_DataStructure(true)]
        public string CC_Address1
        {
            get { return mstr_CC_Address1; }
            set { mstr_CC_Address1 = value; OnPropertyChanged(new PropertyChangedEventArgs("CC_Address1")); }
        }

        [WC_DataStructure(true)]
        public string CC_Address2
        {
            get { return mstr_CC_Address2; }
            set { mstr_CC_Address2 = value; OnPropertyChanged(new PropertyChangedEventArgs("CC_Address2")); }
        }

        [WC_DataStructure(true)]
        public string CC_City
        {
            get { return mstr_CC_City; }
            set { mstr_CC_City = value; OnPropertyChanged(new PropertyChangedEventArgs("CC_City")); }
        }

        [WC_DataStructure(true)]
        public string CC_State
        {
            get { return mstr_CC_State; }
            set { mstr_CC_State = value; OnPropertyChanged(new PropertyChangedEventArgs("CC_State")); }
        }

        [WC_DataStructure(true)]
        public string CC_Zip
        {
            get { return mstr_CC_Zip; }
            set { mstr_CC_Zip = value; OnPropertyChanged(new PropertyChangedEventArgs("CC_Zip")); }
        }

        [WC_DataStructure(true)]
        public string CC_Phone
        {
            get { return mstr_CC_Phone; }
            set { mstr_CC_Phone = value; OnPropertyChanged(new PropertyChangedEventArgs("CC_Phone")); }
        }

        [WC_DataStructure(true)]
        public string CheckNumber
        {
            get { return mstr_CheckNumber; }
            set { mstr_CheckNumber = value; OnPropertyChanged(new PropertyChangedEventArgs("CheckNumber")); }
        }

        [WC_DataStructure(true)]
        public int InvoiceNum
        {
            get { return mint_InvoiceNum; }
            set { mint_InvoiceNum = value; OnPropertyChanged(new PropertyChangedEventArgs("InvoiceNum")); }
        }

        /// <summary>
        /// Two independent profile identifiers; the class neither checks that either refers to an
        /// existing profile nor keeps them in step.
        /// </summary>
        [WC_DataStructure(true)]
        public int ClientProfileID
        {
            get { return mint_ClientProfileID; }
            set { mint_ClientProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ClientProfileID")); }
        }

        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set { mint_ProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ProfileID")); }
        }

        [WC_DataStructure(true)]
        public string Comments
        {
            get { return mstr_Comments; }
            set { mstr_Comments = value; OnPropertyChanged(new PropertyChangedEventArgs("Comments")); }
        }

        [WC_DataStructure(true)]
        public double Tax
        {
            get { return mdbl_Tax; }
            set { mdbl_Tax = value; OnPropertyChanged(new PropertyChangedEventArgs("Tax")); }
        }

        [WC_DataStructure(true)]
        public double InitialPayment
        {
            get { return mdbl_InitialPayment; }
            set { mdbl_InitialPayment = value; OnPropertyChanged(new PropertyChangedEventArgs("InitialPayment")); }
        }

        [WC_DataStructure(true)]
        public DateTime OrderDate
        {
            get { return mdte_OrderDate; }
            // Accepts any DateTime, including one with a time part, which replaces the midnight
            // default.
            set { mdte_OrderDate = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderDate")); }
        }

        [WC_DataStructure(true)]
        public string AdContactPerson
        {
            get { return mstr_AdContactPerson; }
            set { mstr_AdContactPerson = value; OnPropertyChanged(new PropertyChangedEventArgs("AdContactPerson")); }
        }

        [WC_DataStructure(true)]
        public string AdContactTitle
        {
            get { return mstr_AdContactTitle; }
            set { mstr_AdContactTitle = value; OnPropertyChanged(new PropertyChangedEventArgs("AdContactTitle")); }
        }

        [WC_DataStructure(true)]
        public string AdContactPhone
        {
            get { return mstr_AdContactPhone; }
            set { mstr_AdContactPhone = value; OnPropertyChanged(new PropertyChangedEventArgs("AdContactPhone")); }
        }

        [WC_DataStructure(true)]
        public string AdContactEmail
        {
            get { return mstr_AdContactEmail; }
            set { mstr_AdContactEmail = value; OnPropertyChanged(new PropertyChangedEventArgs("AdContactEmail")); }
        }

        [WC_DataStructure(true)]
        public string Status
        {
            get { return mstr_Status; }
            set { mstr_Status = value; OnPropertyChanged(new PropertyChangedEventArgs("Status")); }
        }

        [WC_DataStructure(true)]
        public string Notes
        {
            get { return mstr_Notes; }
            set { mstr_Notes = value; OnPropertyChanged(new PropertyChangedEventArgs("Notes")); }
        }

        [WC_DataStructure(true)]
        public int AssignedTo
        {
            get { return mint_AssignedTo; }
            set { mint_AssignedTo = value; OnPropertyChanged(new PropertyChangedEventArgs("AssignedTo")); }
        }

        #endregion

        /// <summary>
        /// Carries no WC_DataStructure attribute and raises no notification, neither when the list
        /// is replaced nor when items are added or removed, since List&lt;T&gt; has no change
        /// events.
        /// </summary>
        public List<TeltaTia.WC_AdCampaignOrderDetails> OrderDetails
        {
            // Returns the live list rather than a copy, so a caller's Add or Remove changes this
            // order's details directly.
            get { return mlst_OrderDetails; }
            // Replaces the reference outright; null is accepted, after which the getter returns
            // null and a caller that iterates without checking will throw.
            set { mlst_OrderDetails = value; }
        }

    }


}
