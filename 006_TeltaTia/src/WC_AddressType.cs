using System;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data structure for member address types
    /// </summary>
    public class WC_AddressType : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of AddressTypeID
        /// </summary>
        private int mint_AddressTypeID = 0;
        
        /// <summary>
        /// Stores value of AddressType
        /// </summary>
        private String mstr_AddressType = "";
        
        /// <summary>
        /// Stores value of Descr
        /// </summary>
        private String mstr_Descr = "";
        
        /// <summary>
        /// Stores value of DateCreated
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        
        /// <summary>
        /// Stores value of DateChanged
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        
        /// <summary>
        /// Stores value of BillingDefault
        /// </summary>
        private Boolean mbol_BillingDefault = false;
        
        /// <summary>
        /// Stores value of MailingDefault
        /// </summary>
        private Boolean mbol_MailingDefault = false;

        #region Member Variables
        
        /// <summary>
        /// Primary key of Address Type
        /// </summary>
        [WC_DataStructure(true)]
        public int AddressTypeID
        {
            // Primary key; 0 until assigned.
            get { return mint_AddressTypeID; }
            set
            {
                mint_AddressTypeID = value;
                // The name string must match the property name exactly for bound views to refresh.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AddressTypeID"));
            }
        }
        
        /// <summary>
        /// Address Type identifier
        /// </summary>
        [WC_DataStructure(true)]
        public String AddressType
        {
            get { return mstr_AddressType; }
            set
            {
                mstr_AddressType = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AddressType"));
            }
        }
        
        /// <summary>
        /// Description of address type
        /// </summary>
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
        
        /// <summary>
        /// Date record created
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime  DateCreated
        {
            // DateCreated and DateChanged default to the day the object was constructed until they
            // are loaded or assigned.
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
            }
        }
        
        /// <summary>
        /// Last date record changed
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime  DateChanged
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }
        
        /// <summary>
        /// Identifies address type as default billing address type
        /// </summary>
        [WC_DataStructure(true)]
        public Boolean BillingDefault
        {
            // Each address type holds its own flag. Setting it here leaves the flags on other
            // address types unchanged, so more than one type can hold it at once.
            get { return mbol_BillingDefault; }
            set
            {
                mbol_BillingDefault = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BillingDefault"));
            }
        }
        
        /// <summary>
        /// Identifies address type as default mailing address type
        /// </summary>
        [WC_DataStructure(true)]
        public Boolean MailingDefault
        {
            // Independent of BillingDefault; one type may hold both flags, or neither.
            get { return mbol_MailingDefault; }
            set
            {
                mbol_MailingDefault = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MailingDefault"));
            }
        }

        #endregion

    }
}
