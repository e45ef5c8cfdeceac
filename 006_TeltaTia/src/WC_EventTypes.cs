/*
 * Holds one event type record: its type string, description, creation and change dates, and a
 * public flag. Each setter stores into its field and then raises OnPropertyChanged with a
 * PropertyChangedEventArgs naming only that property. No setter reports any other property, and
 * nothing here is computed from the stored values.
 */
using System;

namespace TeltaTia
{
    public class WC_EventTypes : WC_DataStructureBase
    {
        private String mstr_EventType = "";
        private String mstr_Descr = "";
        /// <summary>
        /// Both dates start as DateTime.Today, the local date at midnight when the object is built.
        /// They change only by assignment.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        /// <summary>
        /// New event types start as not public until IsPublic is set to true.
        /// </summary>
        private Boolean mbol_IsPublic = false;

        // * * * 
        // Object Properties
        // * * * 

        [WC_DataStructure(true)]
        public String EventType
        {
            get { return mstr_EventType; }
            set
            {
                mstr_EventType = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EventType"));
            }
        }

        [WC_DataStructure(true)]
        public String Descr
        {
            get { return mstr_Descr; }
            set
            {
                mstr_Descr = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }

        [WC_DataStructure(true)]
        public Boolean IsPublic
        {
            get { return mbol_IsPublic; }
            set
            {
                mbol_IsPublic = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IsPublic"));
            }
        }

    }
}
