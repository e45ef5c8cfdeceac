using System;
using System.Collections.Generic;
using System.Linq;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data type representing a certification type associated with a particular profile/member
    /// </summary>
    public class WC_ProfileCertificationType : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of ProfileCertificationTypeID
        /// </summary>
        private int mint_ProfileCertificationTypeID = 0;
        
        /// <summary>
        /// Stores value of CertificationTypeID
        /// </summary>
        private int mint_CertificationTypeID = 0;
        
        /// <summary>
        /// Stores value of ProfileId
        /// </summary>
        private int mint_ProfileId = 0;
        
        /// <summary>
        /// Stores value of CertificationDate
        /// </summary>
        private DateTime? mobj_CertificationDate;
        
        /// <summary>
        /// Stores value of ReinstatedDate
        /// </summary>
        private DateTime? mobj_ReinstatedDate;

        /// <summary>
        /// Stores value of CertificationNumber
        /// </summary>
        private String mstr_CertificationNumber = "";

        /// <summary>
        /// Stores value of CertificationType
        /// </summary>
        private WC_CertificationType mobj_CertificationType;

        /// <summary>
        /// Stores value of CertificationActivities
        /// </summary>
        private List<WC_CertificationActivity> mobj_CertificationActivities;

        #region Member Variables
        
        /// <summary>
        /// Primary key of the profile certification type
        /// </summary>
        [WC_DataStructure(true)]
        public int ProfileCertificationTypeID
        {
            get { return mint_ProfileCertificationTypeID; }
            set
            {
                mint_ProfileCertificationTypeID = value;
                OnPropertyChanged("ProfileCertificationTypeID");
            }
        }

        /// <summary>
        /// Primary key of the certification type
        /// </summary>
        [WC_DataStructure(true)]
        public int CertificationTypeID
        {
            get { return mint_CertificationTypeID; }
            set
            {
                mint_CertificationTypeID = value;
                OnPropertyChanged("CertificationTypeID");
            }
        }

        /// <summary>
        /// Profile that the certification type is associated with
        /// </summary>
        [WC_DataStructure(true)]
        public int ProfileId
        {
            get { return mint_ProfileId; }
            set
            {
                mint_ProfileId = value;
                OnPropertyChanged("ProfileId");
            }
        }

        /// <summary>
        /// Number used to identify the certification for the certification type.
        /// </summary>
        [WC_DataStructure(true)]
        public String CertificationNumber
        {
            get { return mstr_CertificationNumber; }
            set
            {
                mstr_CertificationNumber = value;
                OnPropertyChanged("CertificationNumber");
            }
        }

        /// <summary>
        /// Certification type associated with the profile
        /// </summary>
        public WC_CertificationType CertificationType
        {
            get { return mobj_CertificationType; }
            set
            {
                mobj_CertificationType = value;
                OnPropertyChanged("CertificationType");
                // ExpirationDate reads LengthOfCertification from this object, so replacing it
                // changes the derived date.
                OnPropertyChanged("ExpirationDate");
            }
        }

        /// <summary>
        /// Activities associated with this profile's certification
        /// </summary>
        public List<WC_CertificationActivity> CertificationActivities
        {
            // The constructor never creates this list, so it is null until assigned. Item changes
            // raise no notification.
            get { return mobj_CertificationActivities; }
            set
            {
                mobj_CertificationActivities = value;
                OnPropertyChanged("CertificationActivities");
            }
        }

        /// <summary>
        /// Date when the profile was certified
        /// </summary>
        public DateTime? CertificationDate
        {
            // This property and ReinstatedDate carry no WC_DataStructure attribute, unlike the ID
            // and number properties. Both may be null.
            get { return mobj_CertificationDate; }
            set
            {
                mobj_CertificationDate = value;
                OnPropertyChanged("CertificationDate");
                // ExpirationDate is derived from this value and has no setter of its own.
                OnPropertyChanged("ExpirationDate");
            }
        }

        /// <summary>
        /// Date when the profile got their certification reinstated
        /// </summary>
        public DateTime? ReinstatedDate
        {
            get { return mobj_ReinstatedDate; }
            set
            {
                mobj_ReinstatedDate = value;
                OnPropertyChanged("ReinstatedDate");
                // A reinstated date later than the certification date moves the expiration date
                // forward.
                OnPropertyChanged("ExpirationDate");
            }
        }
                
        /// <summary>
        /// This is the date the certification type of the profile will expire
        /// </summary>
        public DateTime? ExpirationDate
        {
            get
            {
                // Null unless the CertificationType object is loaded and at least one of the two
                // dates is present. A CertificationTypeID alone is not enough.
                if (CertificationType != null && (mobj_CertificationDate != null || mobj_ReinstatedDate != null))
                {
                    DateTime lobj_ExpirationDate;

                    if ((mobj_CertificationDate != null) && (mobj_ReinstatedDate != null))
                    {
                        // The later of the two dates wins. When they are equal, CertificationDate
                        // is used, which is the same value.
                        lobj_ExpirationDate = (mobj_CertificationDate < mobj_ReinstatedDate) ? (DateTime)mobj_ReinstatedDate : (DateTime)mobj_CertificationDate;
                    }
                    else if (mobj_CertificationDate != null)
                        lobj_ExpirationDate = (DateTime)mobj_CertificationDate;
                    else
                        lobj_ExpirationDate = (DateTime)mobj_ReinstatedDate;

                    // Negative lengths count as 0. A 36-month length moves the start date three
                    // years forward. AddMonths clamps to the end of the month, so the 31st plus
                    // one month gives the last day of the next month.
                    return lobj_ExpirationDate.AddMonths(Math.Max(0, CertificationType.LengthOfCertification));
                }
                else
                    return null;
            }
        }

        #endregion
        
        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_ProfileCertificationType()
        {
        }
    }
}
