/*
 * Records one renewal entry for an advertising campaign order: the order it starts from, a second
 * order ID, a status number, an action text and notes. Each property stores its field and then
 * raises the inherited OnPropertyChanged with its own name, even when the value is unchanged.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_AdCampaignOrderRenewals : WC_DataStructureBase
    {
        #region "Variables"

        int mint_AdCampaignOrderRenewalsID = 0;
        string mstr_Notes = "";
        /// <summary>
        /// A plain integer; nothing in this class ties it to WC_AdCampaignOrderStatus.OrderStatusID
        /// or checks its range.
        /// </summary>
        int mint_StatusID = 0;
        string mstr_Action = "";
        /// <summary>
        /// OrderID and RenewalOrderID both default to 0 and are set independently, so no rule here
        /// stops them from being equal or from naming orders that do not exist.
        /// </summary>
        int mint_OrderID = 0;
        int mint_RenewalOrderID = 0;

        #endregion

        public WC_AdCampaignOrderRenewals() : base()
        { }

        #region "Properties"

        [WC_DataStructure(true)]
        public int AdCampaignOrderRenewalsID
        {
            get { return mint_AdCampaignOrderRenewalsID; }
            set { mint_AdCampaignOrderRenewalsID = value; OnPropertyChanged(new PropertyChangedEventArgs("AdCampaignOrderRenewalsID")); }
        }

        [WC_DataStructure(true)]
        public string Notes
        {
            get { return mstr_Notes; }
            set { mstr_Notes = value; OnPropertyChanged(new PropertyChangedEventArgs("Notes")); }
        }

        [WC_DataStructure(true)]
        public int StatusID
        {
            get { return mint_StatusID; }
            set { mint_StatusID = value; OnPropertyChanged(new PropertyChangedEventArgs("StatusID")); }
        }

        [WC_DataStructure(true)]
        public string Action
        {
            get { return mstr_Action; }
            set { mstr_Action = value; OnPropertyChanged(new PropertyChangedEventArgs("Action")); }
        }

        [WC_DataStructure(true)]
        public int OrderID
        {
            get { return mint_OrderID; }
            set { mint_OrderID = value; OnPropertyChanged(new PropertyChangedEventArgs("OrderID")); }
        }

        [WC_DataStructure(true)]
        public int RenewalOrderID
        {
            get { return mint_RenewalOrderID; }
            set { mint_RenewalOrderID = value; OnPropertyChanged(new PropertyChangedEventArgs("RenewalOrderID")); }
        }

        #endregion
    }
}
