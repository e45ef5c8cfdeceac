using System;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data structure for member phone number type
    /// </summary>
    public class WC_PhoneType : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of PhoneTypeID
        /// </summary>
        private int mint_PhoneTypeID = 0;
        
        /// <summary>
        /// Stores value of PhoneType
        /// </summary>
        private String mstr_PhoneType = "";
        
        /// <summary>
        /// Stores value of PhoneTypeDescr
        /// </summary>
        private String mstr_PhoneTypeDescr = "";
        
        /// <summary>
        /// Stores value of DateCreated
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        
        /// <summary>
        /// Stores value of DateChanged
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;

        #region Member Variables
        
        /// <summary>
        /// Primary key of phone number type data structure
        /// </summary>
        [WC_DataStructure(true)]
        public int PhoneTypeID
        {
            // Primary key; 0 until assigned.
            get { return mint_PhoneTypeID; }
            set
            {
                mint_PhoneTypeID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PhoneTypeID"));
            }
        }
        
        /// <summary>
        /// Phone number type name
        /// </summary>
        [WC_DataStructure(true)]
        public String PhoneType
        {
            get { return mstr_PhoneType; }
            set
            {
                mstr_PhoneType = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PhoneType"));
            }
        }
        
        /// <summary>
        /// Description of phone number type
        /// </summary>
        [WC_DataStructure(true)]
        public String PhoneTypeDescr
        {
            // Named PhoneTypeDescr, not Descr as in the other lookup types. Bindings and mappings
            // must use this exact name.
            get { return mstr_PhoneTypeDescr; }
            set
            {
                mstr_PhoneTypeDescr = value;
                // The name string must match the property name exactly for bound views to refresh.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PhoneTypeDescr"));
            }
        }
        
        /// <summary>
        /// Date record was created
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
        /// Date record was last altered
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

    #endregion

    }
}
