/*
 * Holds one billing record as a flat set of properties on a WC_DataStructureBase subclass, with no
 * logic beyond storing values. Each setter writes its private backing field and then calls the
 * inherited OnPropertyChanged with the property's name, so code watching the object is told of
 * every assignment, even one that stores the same value again. Every property except DuesType
 * carries a WC_DataStructure attribute, and ProfileASF is the only one passed false. Amounts such
 * as AmountPerCycle, YearlyAmount, PreTaxAmount and TaxAmount are kept as given; nothing in the
 * class computes one from another.
 */
using System;
using System.Linq;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Every field starts at a default of 0, 0.0, false, an empty string or the day of
    /// construction, so no property returns null until a caller assigns null. A new instance has
    /// BillingID 0, which the key comment below treats as an object not yet in the database.
    /// </summary>
    public class WC_Billing : WC_DataStructureBase
    {
        /// <summary>
        /// Primary Key for this object.  If this is less than 1 (invalid key), then this is a new object, and will be added to the database on next attempted save.
        /// If this is greater than 0 (valid key), then this object was loaded from the database and does exist in database already, and
        /// will be updated on save attempt.
        /// </summary>
        [WC_DataStructure(true)]
        public int BillingID { get { return mint_BillingID; } set { mint_BillingID = value; OnPropertyChanged(new PropertyChangedEventArgs("BillingID")); } }
        /// <summary>
        /// Accepts any int, including 0 or a negative value; no range or existence check is made
        /// here, and the same holds for the other int references in the class.
        /// </summary>
        [WC_DataStructure(true)]
        public int ProfileID { get { return mint_ProfileID; } set { mint_ProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ProfileID")); } }
        /// <summary>
        /// AnchorMonth, AnchorDay and StartingYear are three separate ints rather than one
        /// DateTime, so nothing here rejects an impossible combination such as month 2 with day 30.
        /// Each stays 0 until assigned.
        /// </summary>
        [WC_DataStructure(true)]
        public int AnchorMonth { get { return mint_AnchorMonth; } set { mint_AnchorMonth = value; OnPropertyChanged(new PropertyChangedEventArgs("AnchorMonth")); } }
        [WC_DataStructure(true)]
        public int AnchorDay { get { return mint_AnchorDay; } set { mint_AnchorDay = value; OnPropertyChanged(new PropertyChangedEventArgs("AnchorDay")); } }
        [WC_DataStructure(true)]
        public int StartingYear { get { return mint_StartingYear; } set { mint_StartingYear = value; OnPropertyChanged(new PropertyChangedEventArgs("StartingYear")); } }
        /// <summary>
        /// Free text with an empty default; nothing in the class ties it to ItemNum, so the two can
        /// be set to values that do not match.
        /// </summary>
        [WC_DataStructure(true)]
        public string RevenueItem { get { return mstr_RevenueItem; } set { mstr_RevenueItem = value; OnPropertyChanged(new PropertyChangedEventArgs("RevenueItem")); } }
        [WC_DataStructure(true)]
        public int ItemNum { get { return mint_ItemNum; } set { mint_ItemNum = value; OnPropertyChanged(new PropertyChangedEventArgs("ItemNum")); } }
        /// <summary>
        /// Quantity, UnitPrice, BasePrice and FlatFee are independent doubles. For example,
        /// assigning Quantity 3 and UnitPrice 10 leaves AmountPerCycle and YearlyAmount at whatever
        /// they held before, because no setter recalculates another property.
        /// </summary>
        [WC_DataStructure(true)]
        public double Quantity { get { return mdbl_Quantity; } set { mdbl_Quantity = value; OnPropertyChanged(new PropertyChangedEventArgs("Quantity")); } }
        [WC_DataStructure(true)]
        public double UnitPrice { get { return mdbl_UnitPrice; } set { mdbl_UnitPrice = value; OnPropertyChanged(new PropertyChangedEventArgs("UnitPrice")); } }
        [WC_DataStructure(true)]
        public double BasePrice { get { return mdbl_BasePrice; } set { mdbl_BasePrice = value; OnPropertyChanged(new PropertyChangedEventArgs("BasePrice")); } }
        [WC_DataStructure(true)]
        public double FlatFee { get { return mdbl_FlatFee; } set { mdbl_FlatFee = value; OnPropertyChanged(new PropertyChangedEventArgs("FlatFee")); } }
        /// <summary>
        /// Stored as an unchecked string with an empty default, so any cycle name, or none, is
        /// accepted.
        /// </summary>
        [WC_DataStructure(true)]
        public string BillingCycle { get { return mstr_BillingCycle; } set { mstr_BillingCycle = value; OnPropertyChanged(new PropertyChangedEventArgs("BillingCycle")); } }
        [WC_DataStructure(true)]
        public double AmountPerCycle { get { return mdbl_AmountPerCycle; } set { mdbl_AmountPerCycle = value; OnPropertyChanged(new PropertyChangedEventArgs("AmountPerCycle")); } }
        [WC_DataStructure(true)]
        public double YearlyAmount { get { return mdbl_YearlyAmount; } set { mdbl_YearlyAmount = value; OnPropertyChanged(new PropertyChangedEventArgs("YearlyAmount")); } }
        [WC_DataStructure(true)]
        public string Notes { get { return mstr_Notes; } set { mstr_Notes = value; OnPropertyChanged(new PropertyChangedEventArgs("Notes")); } }
        [WC_DataStructure(true)]
        public DateTime DateCreated { get { return mdte_DateCreated; } set { mdte_DateCreated = value; OnPropertyChanged(new PropertyChangedEventArgs("DateCreated")); } }
        /// <summary>
        /// DateChanged is not touched by the other setters, so it only moves when a caller assigns
        /// it, even after many other properties have changed.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateChanged { get { return mdte_DateChanged; } set { mdte_DateChanged = value; OnPropertyChanged(new PropertyChangedEventArgs("DateChanged")); } }
        [WC_DataStructure(true)]
        public string ChangedBy { get { return mstr_ChangedBy; } set { mstr_ChangedBy = value; OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy")); } }
        /// <summary>
        /// SoldBy is an int while ChangedBy above is a string, so the two are set and stored
        /// independently of each other.
        /// </summary>
        [WC_DataStructure(true)]
        public int SoldBy { get { return mint_SoldBy; } set { mint_SoldBy = value; OnPropertyChanged(new PropertyChangedEventArgs("SoldBy")); } }
        /// <summary>
        /// Taxable is only a flag; it does not change PreTaxAmount or TaxAmount when toggled.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Taxable { get { return mbol_Taxable; } set { mbol_Taxable = value; OnPropertyChanged(new PropertyChangedEventArgs("Taxable")); } }
        [WC_DataStructure(true)]
        public string Descr { get { return mstr_Descr; } set { mstr_Descr = value; OnPropertyChanged(new PropertyChangedEventArgs("Descr")); } }
        [WC_DataStructure(true)]
        public string Options { get { return mstr_Options; } set { mstr_Options = value; OnPropertyChanged(new PropertyChangedEventArgs("Options")); } }
        [WC_DataStructure(true)]
        public string Attention { get { return mstr_Attention; } set { mstr_Attention = value; OnPropertyChanged(new PropertyChangedEventArgs("Attention")); } }
        [WC_DataStructure(true)]
        public bool InvoiceSeparately { get { return mbol_InvoiceSeparately; } set { mbol_InvoiceSeparately = value; OnPropertyChanged(new PropertyChangedEventArgs("InvoiceSeparately")); } }
        [WC_DataStructure(true)]
        public bool BillManually { get { return mbol_BillManually; } set { mbol_BillManually = value; OnPropertyChanged(new PropertyChangedEventArgs("BillManually")); } }
        /// <summary>
        /// The start and end period days are separate ints with no ordering check, so an end day
        /// smaller than the start day, such as start 20 and end 5, is stored unchanged.
        /// </summary>
        [WC_DataStructure(true)]
        public int ServicePeriod_StartPeriodDay { get { return mint_ServicePeriod_StartPeriodDay; } set { mint_ServicePeriod_StartPeriodDay = value; OnPropertyChanged(new PropertyChangedEventArgs("ServicePeriod_StartPeriodDay")); } }
        [WC_DataStructure(true)]
        public int ServicePeriod_EndPeriodDay { get { return mint_ServicePeriod_EndPeriodDay; } set { mint_ServicePeriod_EndPeriodDay = value; OnPropertyChanged(new PropertyChangedEventArgs("ServicePeriod_EndPeriodDay")); } }
        [WC_DataStructure(true)]
        public int ApplyDateDay { get { return mint_ApplyDateDay; } set { mint_ApplyDateDay = value; OnPropertyChanged(new PropertyChangedEventArgs("ApplyDateDay")); } }
        /// <summary>
        /// Inactive and DateInactive are set separately. Turning Inactive on does not stamp
        /// DateInactive, which keeps its construction-day default or its last assigned value.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Inactive { get { return mbol_Inactive; } set { mbol_Inactive = value; OnPropertyChanged(new PropertyChangedEventArgs("Inactive")); } }
        [WC_DataStructure(true)]
        public DateTime DateInactive { get { return mdte_DateInactive; } set { mdte_DateInactive = value; OnPropertyChanged(new PropertyChangedEventArgs("DateInactive")); } }
        /// <summary>
        /// BillingExpires and BillingExpireDate work the same way: setting the flag leaves the date
        /// alone, and a date can be assigned while the flag stays false.
        /// </summary>
        [WC_DataStructure(true)]
        public bool BillingExpires { get { return mbol_BillingExpires; } set { mbol_BillingExpires = value; OnPropertyChanged(new PropertyChangedEventArgs("BillingExpires")); } }
        [WC_DataStructure(true)]
        public DateTime BillingExpireDate { get { return mdte_BillingExpireDate; } set { mdte_BillingExpireDate = value; OnPropertyChanged(new PropertyChangedEventArgs("BillingExpireDate")); } }
        [WC_DataStructure(true)]
        public string Contract { get { return mstr_Contract; } set { mstr_Contract = value; OnPropertyChanged(new PropertyChangedEventArgs("Contract")); } }
        [WC_DataStructure(true)]
        public double FairShare { get { return mdbl_FairShare; } set { mdbl_FairShare = value; OnPropertyChanged(new PropertyChangedEventArgs("FairShare")); } }
        [WC_DataStructure(true)]
        public int PledgeID { get { return mint_PledgeID; } set { mint_PledgeID = value; OnPropertyChanged(new PropertyChangedEventArgs("PledgeID")); } }
        /// <summary>
        /// The BT-prefixed properties and the ST-prefixed properties below form two parallel blocks
        /// of seven strings with the same shape. Copying one block to the other means assigning
        /// each property in turn, since no method here does it.
        /// </summary>
        [WC_DataStructure(true)]
        public string BTName { get { return mstr_BTName; } set { mstr_BTName = value; OnPropertyChanged(new PropertyChangedEventArgs("BTName")); } }
        [WC_DataStructure(true)]
        public string BTAddress1 { get { return mstr_BTAddress1; } set { mstr_BTAddress1 = value; OnPropertyChanged(new PropertyChangedEventArgs("BTAddress1")); } }
        [WC_DataStructure(true)]
        public string BTAddress2 { get { return mstr_BTAddress2; } set { mstr_BTAddress2 = value; OnPropertyChanged(new PropertyChangedEventArgs("BTAddress2")); } }
        [WC_DataStructure(true)]
        public string BTCity { get { return mstr_BTCity; } set { mstr_BTCity = value; OnPropertyChanged(new PropertyChangedEventArgs("BTCity")); } }
        [WC_DataStructure(true)]
        public string BTState { get { return mstr_BTState; } set { mstr_BTState = value; OnPropertyChanged(new PropertyChangedEventArgs("BTState")); } }
        [WC_DataStructure(true)]
        public string BTZip { get { return mstr_BTZip; } set { mstr_BTZip = value; OnPropertyChanged(new PropertyChangedEventArgs("BTZip")); } }
        [WC_DataStructure(true)]
        public string BTZipExt { get { return mstr_BTZipExt; } set { mstr_BTZipExt = value; OnPropertyChanged(new PropertyChangedEventArgs("BTZipExt")); } }
        [WC_DataStructure(true)]
        public string STName { get { return mstr_STName; } set { mstr_STName = value; OnPropertyChanged(new PropertyChangedEventArgs("STName")); } }
        [WC_DataStructure(true)]
        public string STAddress1 { get { return mstr_STAddress1; } set { mstr_STAddress1 = value; OnPropertyChanged(new PropertyChangedEventArgs("STAddress1")); } }
        [WC_DataStructure(true)]
        public string STAddress2 { get { return mstr_STAddress2; } set { mstr_STAddress2 = value; OnPropertyChanged(new PropertyChangedEventArgs("STAddress2")); } }
        [WC_DataStructure(true)]
        public string STCity { get { return mstr_STCity; } set { mstr_STCity = value; OnPropertyChanged(new PropertyChangedEventArgs("STCity")); } }
        [WC_DataStructure(true)]
        public string STState { get { return mstr_STState; } set { mstr_STState = value; OnPropertyChanged(new PropertyChangedEventArgs("STState")); } }
        [WC_DataStructure(true)]
        public string STZip { get { return mstr_STZip; } set { mstr_STZip = value; OnPropertyChanged(new PropertyChangedEventArgs("STZip")); } }
        [WC_DataStructure(true)]
        public string STZipExt { get { return mstr_STZipExt; } set { mstr_STZipExt = value; OnPropertyChanged(new PropertyChangedEventArgs("STZipExt")); } }
        /// <summary>
        /// An int reference with a default of 0, stored independently of ProfileID, so the two may
        /// hold the same or different values.
        /// </summary>
        [WC_DataStructure(true)]
        public int CommunicateWithProfileID { get { return mint_CommunicateWithProfileID; } set { mint_CommunicateWithProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("CommunicateWithProfileID")); } }
        /// <summary>
        /// IsARB and ARBID are stored independently, so ARBID may hold a value while IsARB is
        /// false, or stay 0 while IsARB is true.
        /// </summary>
        [WC_DataStructure(true)]
        public bool IsARB { get { return mbol_IsARB; } set { mbol_IsARB = value; OnPropertyChanged(new PropertyChangedEventArgs("IsARB")); } }
        [WC_DataStructure(true)]
        public int ARBID { get { return mint_ARBID; } set { mint_ARBID = value; OnPropertyChanged(new PropertyChangedEventArgs("ARBID")); } }
        /// <summary>
        /// This is the only property given WC_DataStructure(false). Its getter and setter use this.
        /// to reach the field and the event method, which behaves the same as the other properties.
        /// </summary>
        [WC_DataStructure(false)]
        public string ProfileASF { get { return this.mstr_ProfileASF; } set { mstr_ProfileASF = value; this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileASF")); } }

        /// <summary>
        /// PreTaxAmount and TaxAmount are kept apart from the other amounts. For example, setting
        /// Taxable to false does not zero TaxAmount, and neither value is summed into YearlyAmount.
        /// </summary>
        [WC_DataStructure(true)]
        public double PreTaxAmount { get { return mdbl_PreTaxAmount; } set { mdbl_PreTaxAmount = value; OnPropertyChanged(new PropertyChangedEventArgs("PreTaxAmount")); } }
        [WC_DataStructure(true)]
        public double TaxAmount { get { return mdbl_TaxAmount; } set { mdbl_TaxAmount = value; OnPropertyChanged(new PropertyChangedEventArgs("TaxAmount")); } }

        /// <summary>
        /// This is the only property with no WC_DataStructure attribute. It raises its change
        /// through the OnPropertyChanged overload that takes the name as a string, not a
        /// PropertyChangedEventArgs.
        /// </summary>
        public bool DuesType { get { return mbol_DuesType; } set { mbol_DuesType = value; OnPropertyChanged("DuesType"); } }

        #region Class Members
        /// <summary>
        /// These are the backing fields, one for each property above. Each initializer runs once
        /// for every new instance, before any setter is called.
        /// </summary>
        private int mint_BillingID = 0;
        private int mint_ProfileID = 0;
        private int mint_AnchorMonth = 0;
        private int mint_AnchorDay = 0;
        private int mint_StartingYear = 0;
        /// <summary>
        /// String fields start as empty strings rather than null, so reading a string property
        /// before any assignment gives an empty string.
        /// </summary>
        private string mstr_RevenueItem = "";
        private int mint_ItemNum = 0;
        private double mdbl_Quantity = 0.0;
        private double mdbl_UnitPrice = 0.0;
        private double mdbl_BasePrice = 0.0;
        private double mdbl_FlatFee = 0.0;
        private string mstr_BillingCycle = "";
        private double mdbl_AmountPerCycle = 0.0;
        private double mdbl_YearlyAmount = 0.0;
        private string mstr_Notes = "";
        /// <summary>
        /// Each DateTime field reads DateTime.Today when the instance is built. Its time part is
        /// therefore midnight, and an object built at 23:59 but saved after midnight still carries
        /// the earlier date.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_ChangedBy = "";
        private int mint_SoldBy = 0;
        private bool mbol_Taxable = false;
        private string mstr_Descr = "";
        private string mstr_Options = "";
        private string mstr_Attention = "";
        private bool mbol_InvoiceSeparately = false;
        private bool mbol_BillManually = false;
        private int mint_ServicePeriod_StartPeriodDay = 0;
        private int mint_ServicePeriod_EndPeriodDay = 0;
        private int mint_ApplyDateDay = 0;
        private bool mbol_Inactive = false;
        /// <summary>
        /// DateInactive and BillingExpireDate also default to the construction day, even though
        /// Inactive and BillingExpires start false.
        /// </summary>
        private DateTime mdte_DateInactive = DateTime.Today;
        private bool mbol_BillingExpires = false;
        private DateTime mdte_BillingExpireDate = DateTime.Today;
        private string mstr_Contract = "";
        private double mdbl_FairShare = 0.0;
        private int mint_PledgeID = 0;
        private string mstr_BTName = "";
        private string mstr_BTAddress1 = "";
        private string mstr_BTAddress2 = "";
        private string mstr_BTCity = "";
        private string mstr_BTState = "";
        private string mstr_BTZip = "";
        private string mstr_BTZipExt = "";
        private string mstr_STName = "";
        private string mstr_STAddress1 = "";
        private string mstr_STAddress2 = "";
        private string mstr_STCity = "";
        private string mstr_STState = "";
        private string mstr_STZip = "";
        private string mstr_STZipExt = "";
        private int mint_CommunicateWithProfileID = 0;
        private bool mbol_IsARB = false;
        private int mint_ARBID = 0;
        /// <summary>
        /// This field backs ProfileASF, the one property marked false in its attribute; its default
        /// is the same empty string as the other string fields.
        /// </summary>
        private string mstr_ProfileASF = "";

        private double mdbl_PreTaxAmount = 0.0;
        private double mdbl_TaxAmount = 0.0;

        private bool mbol_DuesType = false;
        #endregion
    }
}
