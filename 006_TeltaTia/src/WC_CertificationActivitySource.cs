using System;
using System.Collections.Generic;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data type representing the source for a certification activity
    /// </summary>
    public class WC_CertificationActivitySource : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of CertificationActivitySourceID
        /// </summary>
        private int mint_CertificationActivitySourceID = 0;
        
        /// <summary>
        /// Stores value of Name
        /// </summary>
        private String mstr_Name = "";
        
        /// <summary>
        /// Stores value of Description
        /// </summary>
        private String mstr_Description = "";
        
        /// <summary>
        /// Stores value of CertificationActivities
        /// </summary>
        private List<WC_CertificationActivity> mlst_CertificationActivities;

        #region Member Variables
        
        /// <summary>
        /// Primary key of the certification activity source
        /// </summary>
        [WC_DataStructure(true)]
        public int CertificationActivitySourceID
        {
            // A value of -1 matches ReservedSourceEnum.Events. Negative values therefore carry a
            // fixed meaning in code and are not ordinary keys.
            get { return mint_CertificationActivitySourceID; }
            set
            {
                mint_CertificationActivitySourceID = value;
                OnPropertyChanged("CertificationActivitySourceID");
            }
        }

        /// <summary>
        /// Name of the source of certification activity
        /// </summary>
        [WC_DataStructure(true)]
        public String Name
        {
            // Name and Description start as empty strings, not null. A caller can still assign
            // null.
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
                OnPropertyChanged("Name");
            }
        }

        /// <summary>
        /// Description of the source of the certification activity
        /// </summary>
        [WC_DataStructure(true)]
        public String Description
        {
            get { return mstr_Description; }
            set
            {
                mstr_Description = value;
                OnPropertyChanged("Description");
            }
        }

        /// <summary>
        /// Activities tied to this source
        /// </summary>
        public List<WC_CertificationActivity> CertificationActivities
        {
            // The constructor never creates this list, so it is null until assigned. Adding or
            // removing items raises no notification; only replacing the list does.
            get { return mlst_CertificationActivities; }
            set
            {
                mlst_CertificationActivities = value;
                OnPropertyChanged("CertificationActivities");
            }
        }

        #endregion
        
        #region Reserved source enum
        
        /// <summary>
        /// Activities that are reserved and hard-coded
        /// </summary>
        public enum ReservedSourceEnum
        {
            /// <summary>
            /// Certification Activity is a result of attending/attended an event
            /// </summary>
            Events = -1,
        }

        #endregion

        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_CertificationActivitySource()
        {
        }
    }
}
