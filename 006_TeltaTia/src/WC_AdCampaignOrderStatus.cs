/*
 * Describes one order status with a numeric ID, a name, a description, flags for where it applies
 * and a sort position. Every attributed setter assigns its field and then raises the inherited
 * OnPropertyChanged with its name. DigitalMediaRenewalExclusionStatusIDs differs: it is a
 * read-only string fixed at construction, with no attribute and no notification.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_AdCampaignOrderStatus : WC_DataStructureBase
    {
        #region "Variables"

        int mint_OrderStatusID = 0;
        string mstr_OrderStatusName = "";
        string mstr_OrderStatusDescr = "";
        /// <summary>
        /// Three independent flags; no combination is rejected, so a status can be marked for both
        /// Orders and Renewals, or for neither.
        /// </summary>
        bool mbol_Orders = false;
        bool mbol_Renewals = false;
        bool mbol_Inactive = false;
        /// <summary>
        /// Only stored here; the class has no comparer, so ordering by SortOrder is up to callers,
        /// and the order of equal values depends on the sort they use.
        /// </summary>
        int mint_SortOrder = 0;
        /// <summary>
        /// Fixed text separated by a comma and a space, identical in every instance; no member
        /// assigns it after initialization, so it does not vary per status.
        /// </summary>
        string mstr_DigitalMediaRenewalExclusionStatusIDs = "6, 7";

        #endregion

        public WC_AdCampaignOrderStatus() : base()
        { }

        #region "Properties"

        [WC_DataStructure(true)]
        public int OrderStatusID
        {
            get { return mint_OrderStatusID; }
            set { mint_OrderStatusID = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderStatusID")); }
        }

        [WC_DataStructure(true)]
        public string OrderStatusName
        {
            get { return mstr_OrderStatusName; }
            set { mstr_OrderStatusName = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderStatusName")); }
        }

        [WC_DataStructure(true)]
        public string OrderStatusDescr
        {
            get { return mstr_OrderStatusDescr; }
            set { mstr_OrderStatusDescr = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderStatusDescr")); }
        }

        [WC_DataStructure(true)]
        public bool Orders
        {
            get { return mbol_Orders; }
            set { mbol_Orders = value; OnPropertyChanged(new PropertyChangedEventArgs("Orders")); }
        }

        [WC_DataStructure(true)]
        public bool Renewals
        {
            get { return mbol_Renewals; }
            set { mbol_Renewals = value; OnPropertyChanged(new PropertyChangedEventArgs("Renewals")); }
        }

        [WC_DataStructure(true)]
        public bool Inactive
        {
            get { return mbol_Inactive; }
            set { mbol_Inactive = value; OnPropertyChanged(new PropertyChangedEventArgs("Inactive")); }
        }

        [WC_DataStructure(true)]
        public int SortOrder
        {
            get { return mint_SortOrder; }
            set { mint_SortOrder = value; OnPropertyChanged(new PropertyChangedEventArgs("SortOrder")); }
        }

        /// <summary>
        /// Returns the raw string; a caller wanting numbers must split on the comma and trim, since
        /// "6, 7" splits into "6" and " 7".
        /// </summary>
        public string DigitalMediaRenewalExclusionStatusIDs => mstr_DigitalMediaRenewalExclusionStatusIDs;
        #endregion
    }
}
