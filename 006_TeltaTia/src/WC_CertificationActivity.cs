using System;
using System.Linq;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data type representing a certification activity
    /// </summary>
    public class WC_CertificationActivity : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of CertificationActivitySource
        /// </summary>
        WC_CertificationActivitySource mobj_CertificationActivitySource;

        #region Activity type enum

        /// <summary>
        /// Enum used to identify the type of activity for a certification activity
        /// </summary>
        public enum ActivityTypeEnum
        {
            /// <summary>
            /// No activity
            /// </summary>
            None = 0,

            /// <summary>
            /// Initial certification date
            /// </summary>
            CertificationDate = 1,

            /// <summary>
            /// New date certification was reinstated
            /// </summary>
            CertificationReinstated = 2,

            /// <summary>
            /// CEU Credit earned
            /// </summary>
            EarnedCredit = 3,
        }

        #endregion

        /// <summary>
        /// Stores value of CertificationActivityID
        /// </summary>
        private int mint_CertificationActivityID = 0;

        /// <summary>
        /// Stores value of ProfileCertificationTypeID
        /// </summary>
        private int mint_ProfileCertificationTypeID = 0;

        /// <summary>
        /// Stores value of ProfileId
        /// </summary>
        private int mint_ProfileId = 0;

        /// <summary>
        /// Stores value of ActivityType
        /// </summary>
        private int mint_ActivityType = 0;
        
        /// <summary>
        /// Stores value of ActivityDate
        /// </summary>
        private DateTime mdte_ActivityDate = DateTime.Today;
        
        /// <summary>
        /// Stores value of CECreditTypeID
        /// </summary>
        private int mint_CECreditTypeID = 0;
        
        /// <summary>
        /// Stores value of CertificationActivitySourceID
        /// </summary>
        private int? mint_CertificationActivitySourceID = 0;
        
        /// <summary>
        /// Stores value of CEUs
        /// </summary>
        private decimal mdbl_CEUs = 0;
        
        /// <summary>
        /// Stores value of EventAttendeeID
        /// </summary>
        private int mint_EventAttendeeID = 0;
        
        /// <summary>
        /// Stores value of ProfileCertification type
        /// </summary>
        private WC_ProfileCertificationType mobj_ProfileCertificationType = null;
        
        /// <summary>
        /// Stores value of Profile
        /// </summary>
        private WC_Profile mobj_Profile = null;
        
        /// <summary>
        /// Stores value of CE credit type
        /// </summary>
        private WC_CE_CreditType mobj_CE_CreditType = null;

        #region Member Variables

        /// <summary>
        /// Primary key of the certification activity
        /// </summary>
        [WC_DataStructure(true)]
        public int CertificationActivityID
        {
            get { return mint_CertificationActivityID; }
            set
            {
                mint_CertificationActivityID = value;
                OnPropertyChanged("CertificationActivityID");
            }
        }

        /// <summary>
        /// Certification type associated with the activity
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
        /// Profile associated with the activity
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
        /// Type of activity
        /// </summary>
        [WC_DataStructure(true)]
        public int ActivityType
        {
            get { return mint_ActivityType; }
            set
            {
                mint_ActivityType = value;
                OnPropertyChanged("ActivityType");
            }
        }        

        /// <summary>
        /// Date when the activity occurred
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime  ActivityDate
        {
            // Defaults to the day the object was constructed, so an activity that was never loaded
            // still gets a date and, once a credit type is set, an expiration date.
            get { return mdte_ActivityDate; }
            set
            {
                mdte_ActivityDate = value;
                OnPropertyChanged("ActivityDate");
                // ExpirationDate, Expired, CanExpire and CannotExpire are all computed from
                // ActivityDate and have no setter of their own. Without these extra notifications,
                // bound views would keep showing the old expiry state.
                OnPropertyChanged("ExpirationDate");
                OnPropertyChanged("Expired");
                OnPropertyChanged("CanExpire");
                OnPropertyChanged("CannotExpire");
            }
        }

        /// <summary>
        /// Type of credit that was earned
        /// </summary>
        [WC_DataStructure(true)]
        public int CECreditTypeID
        {
            get { return mint_CECreditTypeID; }
            set
            {
                mint_CECreditTypeID = value;
                OnPropertyChanged("CECreditTypeID");
            }
        }        
        
        /// <summary>
        /// Source that the certification activity came from, events for example
        /// </summary>
        [WC_DataStructure(true)]
        public int? CertificationActivitySourceID
        {
            // The field starts at 0, not null. A new activity reports 0 until a caller assigns
            // null or a real source ID.
            get { return mint_CertificationActivitySourceID; }
            set
            {
                mint_CertificationActivitySourceID = value;
                OnPropertyChanged("CertificationActivitySourceID");
            }
        }

        /// <summary>
        /// Amount of units earned for this activity
        /// </summary>
        [WC_DataStructure(true)]
        public decimal CEUs
        {
            get { return mdbl_CEUs; }
            set
            {
                mdbl_CEUs = value;
                OnPropertyChanged("CEUs");
            }
        }

        /// <summary>
        /// Attendee of the event in case of an event being the source of the activity
        /// </summary>
        [WC_DataStructure(true)]
        public int EventAttendeeID
        {
            get { return mint_EventAttendeeID; }
            set
            {
                mint_EventAttendeeID = value;
                OnPropertyChanged("EventAttendeeID");
            }
        }
        
        /// <summary>
        /// Certification type associated with the activity
        /// </summary>
        public WC_ProfileCertificationType ProfileCertificationType
        {
            get { return mobj_ProfileCertificationType; }
            set
            {
                mobj_ProfileCertificationType = value;
                OnPropertyChanged("ProfileCertificationType");
            }
        }

        /// <summary>
        /// Profile associated with the activity
        /// </summary>
        public WC_Profile Profile
        {
            get { return mobj_Profile; }
            set
            {
                mobj_Profile = value;
                OnPropertyChanged("Profile");
            }
        }

        /// <summary>
        /// Type of credit that was earned
        /// </summary>
        public WC_CE_CreditType CE_CreditType
        {
            get { return mobj_CE_CreditType; }
            set
            {
                mobj_CE_CreditType = value;
                OnPropertyChanged("CE_CreditType");
                // The four derived properties also depend on the credit type object, so replacing
                // it must announce them too. Changing AccreditationCycleMonths on the object
                // already held raises none of these.
                OnPropertyChanged("ExpirationDate");
                OnPropertyChanged("Expired");
                OnPropertyChanged("CanExpire");
                OnPropertyChanged("CannotExpire");
            }
        }
                
        /// <summary>
        /// Source that the certification activity came from, events for example
        /// </summary>
        public WC_CertificationActivitySource CertificationActivitySource
        {
            get { return mobj_CertificationActivitySource; }
            set
            {
                mobj_CertificationActivitySource = value;
                OnPropertyChanged("CertificationActivitySource");
            }
        }
        
        #endregion

        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_CertificationActivity()
        {
        }

        /// <summary>
        /// Returns the expiration date of this certification activity
        /// </summary>
        public DateTime? ExpirationDate
        {
            get
            {
                   
                // Only the loaded CE_CreditType object is consulted. A CECreditTypeID with no
                // matching object still yields null, and then Expired and CanExpire are false.
                if (mobj_CE_CreditType != null)
                {
                    // Negative cycle lengths count as 0. With 24 months, the result is the same
                    // day two years later. AddMonths clamps to the end of the month, so the 31st
                    // plus one month lands on the last day of the following month. With 0 months
                    // the result equals ActivityDate.
                    return ActivityDate.AddMonths(Math.Max(0, mobj_CE_CreditType.AccreditationCycleMonths));
                }
                else
                    return null;
            }
        }
     
        /// <summary>
        /// Returns true if the currently selected activity has expired.
        /// </summary>
        public Boolean Expired
        {
            get
            {
                //Note, only consider the certification expired if you know that it has an expiration date
                //that is after the activity date and before today
                if (ExpirationDate.HasValue && ExpirationDate.Value > ActivityDate  && ExpirationDate < DateTime.Now.Date)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }



        /// <summary>
        /// Returns whether an activity has an expiration date.
        /// </summary>
        public Boolean CanExpire
        {
            get
            {
                if (ExpirationDate.HasValue)
                {
                    // AddMonths with a positive month count always gives a later date. So this is
                    // true exactly when AccreditationCycleMonths is greater than 0.
                    return ExpirationDate.Value > ActivityDate ;
                }
                else
                {
                    return false;
                }
            }
        }

        /// <summary>
        /// Returns whether a given activity cannot expire
        /// </summary>
        public Boolean CannotExpire
        {
            get
            {
                // Also true when no credit type is loaded, because CanExpire is false whenever
                // ExpirationDate is null.
                return !CanExpire;
            }
        }
    }
}
