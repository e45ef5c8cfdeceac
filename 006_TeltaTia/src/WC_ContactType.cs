using System;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data structure for WC_MemberContactType
    /// </summary>
    public class WC_ContactType : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of ContactType
        /// </summary>
        private String mstr_ContactType = "";
        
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

        #region Member Variables
        
        /// <summary>
        /// Name of member's title such as entry and correspondence
        /// </summary>
        [WC_DataStructure(true)]
        public String ContactType
        {
            // This class has no numeric ID property. ContactType is the only identifying value it
            // carries.
            get { return mstr_ContactType; }
            set
            {
                mstr_ContactType = value;
                // The name string must match the property name exactly for bound views to refresh.
                OnPropertyChanged("ContactType");
            }
        }

        /// <summary>
        /// Description for member contact type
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
                OnPropertyChanged("DateCreated");
            }
        }

        /// <summary>
        /// Date record was changed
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
        #endregion

    }
}
