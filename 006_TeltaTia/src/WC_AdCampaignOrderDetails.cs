/*
 * Holds one line item of an advertising campaign order: what was sold, its quantity and rate, a
 * service period, billing and ad links, and flags for completion, complimentary status and
 * cancellation. Each attributed setter stores its field and then calls the inherited
 * OnPropertyChanged with the property's name, with no equality check and no validation. Nothing in
 * the class derives one value from another; totals, durations and status checks are left to
 * calling code.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Links to its parent only through the OrderID value; an order's OrderDetails list holds these
    /// objects but never assigns that field.
    /// </summary>
    public class WC_AdCampaignOrderDetails : WC_DataStructureBase
    {
        #region "Variables"

        /// <summary>
        /// Numeric IDs default to 0 and text to the empty string, so an unsaved detail has
        /// OrderDetailID 0 until a caller sets it.
        /// </summary>
        int mint_OrderDetailID = 0;
        int mint_OrderID = 0;
        string mstr_Descr = "";
        int mint_ItemNum = 0;
        string mstr_Category = "";
        /// <summary>
        /// Quantity and Rate are separate doubles and no amount is stored; a caller deriving a line
        /// total multiplies them, so Quantity 3 and Rate 25.5 give 76.5.
        /// </summary>
        double mdbl_Quantity = 0;
        double mdbl_Rate = 0;
        int mint_LineItemID = 0;
        int mint_AdCampaignItemID = 0;
        /// <summary>
        /// Both ends of the service period start as DateTime.Today at construction, so a new detail
        /// has a zero-length period, and no check keeps the end on or after the start.
        /// </summary>
        DateTime mdte_ServicePeriod_StartPeriod = System.DateTime.Today;
        DateTime mdte_ServicePeriod_EndPeriod = System.DateTime.Today;
        string mstr_BillingCycle = "";
        int mint_BannerID = 0;
        int mint_ListingID = 0;
        /// <summary>
        /// Completed and DateCompleted are independent: DateCompleted already holds the
        /// construction day while Completed is false, so the flag, not the date, says whether the
        /// item is done.
        /// </summary>
        bool mbol_Completed = false;
        int mint_CompletedBy = 0;
        DateTime mdte_DateCompleted = System.DateTime.Today;
        int mint_BillingID = 0;
        string mstr_URL = "";
        /// <summary>
        /// Comp and CompReason are set separately; clearing Comp leaves the reason text in place.
        /// </summary>
        bool mbol_Comp = false;
        string mstr_CompReason = "";
        /// <summary>
        /// Override amounts default to 0, so a stored 0 cannot by itself tell an unset override
        /// from an override of zero.
        /// </summary>
        double mdbl_Override_AmountInvoiced = 0;
        double mdbl_Override_AmountPaid = 0;
        /// <summary>
        /// As with completion, DateCancelled holds the construction day even while Cancelled is
        /// false.
        /// </summary>
        bool mbol_Cancelled = false;
        DateTime mdte_DateCancelled = System.DateTime.Today;
        /// <summary>
        /// Shares its name and int type with WC_AdUnitType.AdUnitTypeID; this class neither looks
        /// the value up nor checks it.
        /// </summary>
        int mint_AdUnitTypeID = 0;
        int mint_OrderPackageID = 0;

        #endregion

        /// <summary>
        /// Field initializers, including the three DateTime.Today reads, run before the base
        /// constructor, so the object is fully defaulted once built.
        /// </summary>
        public WC_AdCampaignOrderDetails() : base()
        { }

        #region "Properties"

        /// <summary>
        /// Same setter order as elsewhere: field first, then a notification named by a string
        /// literal that must stay equal to the property name.
        /// </summary>
        [WC_DataStructure(true)]
        public int OrderDetailID
        {
            get { return mint_OrderDetailID; }
            set { mint_OrderDetailID = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderDetailID")); }
        }

        [WC_DataStructure(true)]
        public int OrderID
        {
            get { return mint_OrderID; }
            set { mint_OrderID = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderID")); }
        }

        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; OnPropertyChanged(new PropertyChangedEventArgs("Descr")); }
        }

        [WC_DataStructure(true)]
        public int ItemNum
        {
            get { return mint_ItemNum; }
            set { mint_ItemNum = value; OnPropertyChanged(new PropertyChangedEventArgs("ItemNum")); }
        }

        [WC_DataStructure(true)]
        public string Category
        {
            get { return mstr_Category; }
            set { mstr_Category = value; OnPropertyChanged(new PropertyChangedEventArgs("Category")); }
        }

        [WC_DataStructure(true)]
        public double Quantity
        {
            get { return mdbl_Quantity; }
            set { mdbl_Quantity = value; OnPropertyChanged(new PropertyChangedEventArgs("Quantity")); }
        }

        [WC_DataStructure(true)]
        public double Rate
        {
            get { return mdbl_Rate; }
            set { mdbl_Rate = value; OnPropertyChanged(new PropertyChangedEventArgs("Rate")); }
        }

        [WC_DataStructure(true)]
        public int LineItemID
        {
            get { return mint_LineItemID; }
            set { mint_LineItemID = value; OnPropertyChanged(new PropertyChangedEventArgs("LineItemID")); }
        }

        [WC_DataStructure(true)]
        public int AdCampaignItemID
        {
            get { return mint_AdCampaignItemID; }
            set { mint_AdCampaignItemID = value; OnPropertyChanged(new PropertyChangedEventArgs("AdCampaignItemID")); }
        }

        [WC_DataStructure(true)]
        public DateTime ServicePeriod_StartPeriod
        {
            get { return mdte_ServicePeriod_StartPeriod; }
            set { mdte_ServicePeriod_StartPeriod = value; OnPropertyChanged(new PropertyChangedEventArgs("ServicePeriod_StartPeriod")); }
        }

        [WC_DataStructure(true)]
        public DateTime ServicePeriod_EndPeriod
        {
            get { return mdte_ServicePeriod_EndPeriod; }
            set { mdte_ServicePeriod_EndPeriod = value; OnPropertyChanged(new PropertyChangedEventArgs("ServicePeriod_EndPeriod")); }
        }

        [WC_DataStructure(true)]
        public string BillingCycle
        {
            get { return mstr_BillingCycle; }
            set { mstr_BillingCycle = value; OnPropertyChanged(new PropertyChangedEventArgs("BillingCycle")); }
        }

        [WC_DataStructure(true)]
        public int BannerID
        {
            get { return mint_BannerID; }
            set { mint_BannerID = value; OnPropertyChanged(new PropertyChangedEventArgs("BannerID")); }
        }

        [WC_DataStructure(true)]
        public int ListingID
        {
            get { return mint_ListingID; }
            set { mint_ListingID = value; OnPropertyChanged(new PropertyChangedEventArgs("ListingID")); }
        }

        [WC_DataStructure(true)]
        public bool Completed
        {
            get { return mbol_Completed; }
            set { mbol_Completed = value; OnPropertyChanged(new PropertyChangedEventArgs("Completed")); }
        }

        [WC_DataStructure(true)]
        public int CompletedBy
        {
            get { return mint_CompletedBy; }
            set { mint_CompletedBy = value; OnPropertyChanged(new PropertyChangedEventArgs("CompletedBy")); }
        }

        [WC_DataStructure(true)]
        public DateTime DateCompleted
        {
            get { return mdte_DateCompleted; }
            set { mdte_DateCompleted = value; OnPropertyChanged(new PropertyChangedEventArgs("DateCompleted")); }
        }

        [WC_DataStructure(true)]
        public int BillingID
        {
            get { return mint_BillingID; }
            set { mint_BillingID = value; OnPropertyChanged(new PropertyChangedEventArgs("BillingID")); }
        }

        [WC_DataStructure(true)]
        public string URL
        {
            get { return mstr_URL; }
            set { mstr_URL = value; OnPropertyChanged(new PropertyChangedEventArgs("URL")); }
        }

        [WC_DataStructure(true)]
        public bool Comp
        {
            get { return mbol_Comp; }
            set { mbol_Comp = value; OnPropertyChanged(new PropertyChangedEventArgs("Comp")); }
        }

        [WC_DataStructure(true)]
        public string CompReason
        {
            get { return mstr_CompReason; }
            set { mstr_CompReason = value; OnPropertyChanged(new PropertyChangedEventArgs("CompReason")); }
        }

        [WC_DataStructure(true)]
        public double Override_AmountInvoiced
        {
            get { return mdbl_Override_AmountInvoiced; }
            set { mdbl_Override_AmountInvoiced = value; OnPropertyChanged(new PropertyChangedEventArgs("Override_AmountInvoiced")); }
        }

        [WC_DataStructure(true)]
        public double Override_AmountPaid
        {
            get { return mdbl_Override_AmountPaid; }
            set { mdbl_Override_AmountPaid = value; OnPropertyChanged(new PropertyChangedEventArgs("Override_AmountPaid")); }
        }

        [WC_DataStructure(true)]
        public bool Cancelled
        {
            get { return mbol_Cancelled; }
            set { mbol_Cancelled = value; OnPropertyChanged(new PropertyChangedEventArgs("Cancelled")); }
        }

        [WC_DataStructure(true)]
        public DateTime DateCancelled
        {
            get { return mdte_DateCancelled; }
            set { mdte_DateCancelled = value; OnPropertyChanged(new PropertyChangedEventArgs("DateCancelled")); }
        }

        [WC_DataStructure(true)]
        public int AdUnitTypeID
        {
            get { return mint_AdUnitTypeID; }
            set { mint_AdUnitTypeID = value; OnPropertyChanged(new PropertyChangedEventArgs("AdUnitTypeID")); }
        }

        [WC_DataStructure(true)]
        public int OrderPackageID
        {
            get { return mint_OrderPackageID; }
            set { mint_OrderPackageID = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderPackageID")); }
        }

        #endregion
    }
}
