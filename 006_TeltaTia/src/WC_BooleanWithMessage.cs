/*
 * Carries a true/false result together with a message and a list of integer IDs. Each setter
 * stores its value and then calls the inherited OnPropertyChanged with the property name.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_BooleanWithMessage : WC_DataStructureBase
    {
        public bool Value
        {
            get
            {
                return mbol_Value;
            }
            set
            {
                mbol_Value = value;
                OnPropertyChanged("Value");
            }
        }
        public string Message
        {
            get
            {
                return mstr_Message;
            }
            set
            {
                mstr_Message = value;
                OnPropertyChanged("Message");
            }
        }
        public List<int> IDs
        {
            get
            {
                return mlst_IDs;
            }
            set
            {
                mlst_IDs = value;
                OnPropertyChanged("IDs");
            }
        }

        private bool mbol_Value = false;
        private string mstr_Message = "";
        /// <summary>
        /// Each instance starts with its own empty list. Adding to it through the getter calls no
        /// OnPropertyChanged; only replacing the list does.
        /// </summary>
        private List<int> mlst_IDs = new List<int>();
    }
}
