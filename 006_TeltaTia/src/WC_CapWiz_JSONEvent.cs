/*
 * Holds one event record: alert id and title, action time, email address, message and template
 * ids, recipient, user id, and count and offset integers. Each setter stores the value and then
 * calls OnPropertyChanged with the property's name.
 */
using System;

namespace TeltaTia
{
    public class WC_CapWiz_JSONEvent : WC_DataStructureBase
    {
        #region Class Variables =================================================
        /// <summary>
        /// Integer fields start at -1 rather than 0, so a reader can tell a never-assigned id from
        /// a real id of 0, as long as -1 is never a real value.
        /// </summary>
        private int mint_alertId = -1;
        /// <summary>
        /// Strings start as String.Empty, not null.
        /// </summary>
        private string mstr_alertTitle = System.String.Empty;
        /// <summary>
        /// Year 1, January 1, midnight is the same value as DateTime.MinValue, so comparing
        /// dtAction with DateTime.MinValue tells whether it was ever assigned.
        /// </summary>
        private DateTime mdte_dtAction = new DateTime(0001,1,1,0,0,0);
        private string mstr_emailAddress = System.String.Empty;
        private int mint_messageId = -1;
        private int mint_messageTemplateId = -1;
        private string mstr_recipient = System.String.Empty;
        private int mint_userId = -1;
        private int mint_count = -1;
        private int mint_offset = -1;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONEvent()
        {

        }
        #endregion
        #region Public Functions =================================================
        public int alertId { get { return mint_alertId; } set { mint_alertId = value; OnPropertyChanged("alertId"); } }
        public string alertTitle { get { return mstr_alertTitle; } set { mstr_alertTitle = value; OnPropertyChanged("alertTitle"); } }
        public DateTime dtAction { get { return mdte_dtAction; } set { mdte_dtAction = value; OnPropertyChanged("dtAction"); } }
        public string emailAddress { get { return mstr_emailAddress; } set { mstr_emailAddress = value; OnPropertyChanged("emailAddress"); } }
        public int messageId { get { return mint_messageId; } set { mint_messageId = value; OnPropertyChanged("messageId"); } }
        public int messageTemplateId { get { return mint_messageTemplateId; } set { mint_messageTemplateId = value; OnPropertyChanged("messageTemplateId"); } }
        public string recipient { get { return mstr_recipient; } set { mstr_recipient = value; OnPropertyChanged("recipient"); } }
        public int userId { get { return mint_userId; } set { mint_userId = value; OnPropertyChanged("userId"); } }
        public int count { get { return mint_count; } set { mint_count = value; OnPropertyChanged("count"); } }
        public int offset { get { return mint_offset; } set { mint_offset = value; OnPropertyChanged("offset"); } }
        #endregion
    }
}
