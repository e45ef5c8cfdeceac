/*
 * Holds one sent message as a flat record: integer ID, ProfileID, capwiz_id, event_id and
 * message_id, a date_sent, and subject and delivery_status strings. Every property carries
 * WC_DataStructure(true), and each setter stores the value and then calls OnPropertyChanged with
 * the property's name. Its fields are a subset of WC_CapWiz_Action's, with date_sent in place of
 * action_date.
 */
using System;

namespace TeltaTia
{
    public class WC_CapWiz_Message : WC_DataStructureBase
    {
        #region Class Variables =================================================
        /// <summary>
        /// Integers start at 0 and strings start empty, so none of these getters returns null on a
        /// new instance.
        /// </summary>
        private int mint_ID = 0;
        private int mint_ProfileID = 0;
        private int mint_capwiz_id = 0;
        /// <summary>
        /// Set from DateTime.Today as each instance is built, so an unassigned message reads as
        /// that day's midnight in local time rather than DateTime.MinValue.
        /// </summary>
        private DateTime mdte_date_sent = System.DateTime.Today;
        private int mint_event_id = 0;
        private string mstr_subject = "";
        private string mstr_delivery_status = "";
        private int mint_message_id= 0;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_Message()
        {

        }
        #endregion
        #region Public Functions =================================================
        [WC_DataStructure(true)]
        public int ID { get { return mint_ID; } set { mint_ID = value; OnPropertyChanged("ID"); } }
        [WC_DataStructure(true)]
        public int ProfileID { get { return mint_ProfileID; } set { mint_ProfileID = value; OnPropertyChanged("ProfileID"); } }
        [WC_DataStructure(true)]
        public int capwiz_id { get { return mint_capwiz_id; } set { mint_capwiz_id = value; OnPropertyChanged("capwiz_id"); } }
        [WC_DataStructure(true)]
        public DateTime date_sent { get { return mdte_date_sent; } set { mdte_date_sent = value; OnPropertyChanged("date_sent"); } }
        [WC_DataStructure(true)]
        public int event_id { get { return mint_event_id; } set { mint_event_id = value; OnPropertyChanged("event_id"); } }
        [WC_DataStructure(true)]
        public string subject { get { return mstr_subject; } set { mstr_subject = value; OnPropertyChanged("subject"); } }
        [WC_DataStructure(true)]
        public string delivery_status { get { return mstr_delivery_status; } set { mstr_delivery_status = value; OnPropertyChanged("delivery_status"); } }
        [WC_DataStructure(true)]
        public int message_id { get { return mint_message_id; } set { mint_message_id = value; OnPropertyChanged("message_id"); } }
        #endregion
    }
}
