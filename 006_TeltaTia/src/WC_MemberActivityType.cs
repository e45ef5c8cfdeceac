using System;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data structure for Member activity type
    /// </summary>
    public class WC_MemberActivityType : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of ActivityTypeID
        /// </summary>
        private int mint_ActivityTypeID = 0;
        
        /// <summary>
        /// Stores value of ActivityType
        /// </summary>
        private String mstr_ActivityType = "";
        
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
        /// Stores value of AddCode
        /// </summary>
        private Boolean mbol_AddCode = false;
        
        /// <summary>
        /// Stores value of DropCode
        /// </summary>
        private Boolean mbol_DropCode = false;
        
        /// <summary>
        /// Stores value of ChangeCode
        /// </summary>
        private Boolean mbol_ChangeCode = false;

        #region Member Variables
        
        /// <summary>
        /// Activity Type Primary Key
        /// </summary>
        [WC_DataStructure(true)]
        public int ActivityTypeID
        {
            // Primary key; 0 until assigned.
            get { return mint_ActivityTypeID; }
            set
            {
                mint_ActivityTypeID = value;
                OnPropertyChanged("ActivityTypeID");
            }
        }

        /// <summary>
        /// Name of activity
        /// </summary>
        [WC_DataStructure(true)]
        public String ActivityType
        {
            // A text name here, unlike WC_CertificationActivity.ActivityType, which is an int. The
            // two are separate values.
            get { return mstr_ActivityType; }
            set
            {
                mstr_ActivityType = value;
                OnPropertyChanged("ActivityType");
            }
        }

        /// <summary>
        /// Description of activity
        /// </summary>
        [WC_DataStructure(true)]
        public String Descr
        {
            get { return mstr_Descr; }
            set
            {
                mstr_Descr = value;
                OnPropertyChanged("Descr");
            }
        }

        /// <summary>
        /// The date the activity was created in the database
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
                OnPropertyChanged("DateCreated");
            }
        }

        /// <summary>
        /// The date the activity was last changed
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime  DateChanged
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged("DateChanged");
            }
        }

        /// <summary>
        /// Indicates whether or not this activity type triggers an add
        /// </summary>
        [WC_DataStructure(true)]
        public Boolean AddCode
        {
            // AddCode, DropCode and ChangeCode are independent. Nothing in this class stops more
            // than one of them being true at once, or all three being false.
            get { return mbol_AddCode; }
            set
            {
                mbol_AddCode = value;
                // The name string must match the property name exactly for bound views to refresh.
                OnPropertyChanged("AddCode");
            }
        }

        /// <summary>
        /// Indicates whether or not this activty type triggers a drop
        /// </summary>
        [WC_DataStructure(true)]
        public Boolean DropCode
        {
            get { return mbol_DropCode; }
            set
            {
                mbol_DropCode = value;
                OnPropertyChanged("DropCode");
            }
        }

        /// <summary>
        /// Indicates whether ot not this activy type triggers a change
        /// </summary>
        [WC_DataStructure(true)]
        public Boolean ChangeCode
        {
            get { return mbol_ChangeCode; }
            set
            {
                mbol_ChangeCode = value;
                OnPropertyChanged("ChangeCode");
            }
        }
        #endregion

    }
}
