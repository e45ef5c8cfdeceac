/*
 * Holds one recorded action as a flat set of values: integer ids, a date, further ids for event,
 * alert and message, and five strings for recipient, alert, subject and delivery details. Each
 * property reads its private field. On set, it stores the new value and then calls the inherited
 * OnPropertyChanged with a string equal to the property's own name. Every property carries the
 * WC_DataStructure(true) attribute. No setter compares the old and new value, so assigning an
 * unchanged value still calls OnPropertyChanged.
 */
using System;

namespace TeltaTia
{
    public class WC_CapWiz_Action : WC_DataStructureBase
    {
        #region Class Variables =================================================
        /// <summary>
        /// Integer fields start at 0 and string fields at empty, so a fresh instance never returns
        /// null from these getters unless a caller passes null to a setter.
        /// </summary>
        private int mint_ID =0;
        private int mint_ProfileID = 0;
        private int mint_capwiz_id = 0;
        /// <summary>
        /// Initialised from DateTime.Today each time an instance is built, so it holds that day's
        /// date at midnight in local time, not a fixed constant.
        /// </summary>
        private DateTime mdte_action_date = System.DateTime.Today;
        private int mint_event_id= 0;
        private string mstr_recipient_full = "";
        private string mstr_alert= "";
        private string mstr_subject= "";
        private string mstr_intended_delivery_method= "";
        private string mstr_actual_delivery_method= "";
        private string mstr_delivery_status= "";
        private int mint_alert_id= 0;
        private int mint_message_id= 0;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_Action()
        {

        }
        #endregion
        #region Public Functions =================================================
        /// <summary>
        /// The names passed to OnPropertyChanged are literal strings, so renaming a property
        /// without changing its string leaves the two out of step.
        /// </summary>
        [WC_DataStructure(true)]
        public int ID { get { return mint_ID; } set { mint_ID = value; OnPropertyChanged("ID"); } }
        [WC_DataStructure(true)]
        public int ProfileID { get { return mint_ProfileID; } set { mint_ProfileID = value; OnPropertyChanged("ProfileID"); } }
        [WC_DataStructure(true)]
        public int capwiz_id { get { return mint_capwiz_id; } set { mint_capwiz_id = value; OnPropertyChanged("capwiz_id"); } }
        [WC_DataStructure(true)]
        public DateTime action_date { get { return mdte_action_date; } set { mdte_action_date = value; OnPropertyChanged("action_date"); } }
        [WC_DataStructure(true)]
        public int event_id { get { return mint_event_id; } set { mint_event_id = value; OnPropertyChanged("event_id"); } }
        [WC_DataStructure(true)]
        public string recipient_full { get { return mstr_recipient_full; } set { mstr_recipient_full = value; OnPropertyChanged("recipient_full"); } }
        [WC_DataStructure(true)]
        public string alert { get { return mstr_alert; } set { mstr_alert = value; OnPropertyChanged("alert"); } }
        [WC_DataStructure(true)]
        public string subject { get { return mstr_subject; } set { mstr_subject = value; OnPropertyChanged("subject"); } }
        [WC_DataStructure(true)]
        public string intended_delivery_method { get { return mstr_intended_delivery_method; } set { mstr_intended_delivery_method = value; OnPropertyChanged("intended_delivery_method"); } }
        [WC_DataStructure(true)]
        public string actual_delivery_method { get { return mstr_actual_delivery_method; } set { mstr_actual_delivery_method = value; OnPropertyChanged("actual_delivery_method"); } }
        [WC_DataStructure(true)]
        public string delivery_status { get { return mstr_delivery_status; } set { mstr_delivery_status = value; OnPropertyChanged("delivery_status"); } }
        [WC_DataStructure(true)]
        public int alert_id { get { return mint_alert_id; } set { mint_alert_id = value; OnPropertyChanged("alert_id"); } }
        [WC_DataStructure(true)]
        public int message_id { get { return mint_message_id; } set { mint_message_id = value; OnPropertyChanged("message_id"); } }
        #endregion
    }
}
