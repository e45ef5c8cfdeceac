using System;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data structure for member CE type credts
    /// </summary>
    public class WC_CE_CreditType : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of CECreditTypeID
        /// </summary>
        private int mint_CECreditTypeID = 0;
        
        /// <summary>
        /// Stores value of CECreditType
        /// </summary>
        private String mstr_CECreditType = "";
        
        /// <summary>
        /// Stores value of Descr
        /// </summary>
        private String mstr_Descr = "";
        
        /// <summary>
        /// Stores value of AccreditationCycleMonths
        /// </summary>
        private int mint_AccreditationCycleMonths = 0;
        
        /// <summary>
        /// Stores value of DateChanged
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        
        /// <summary>
        /// Stores value of DateCreated
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        
        /// <summary>
        /// Stores value of ChangedBy
        /// </summary>
        private String mstr_ChangedBy = "";

        #region Member Variables
        
        /// <summary>
        /// Primary key of  WC_CECreditType
        /// </summary>
        [WC_DataStructure(true)]
        public int CECreditTypeID
        {
            // Referenced by CECreditTypeID on WC_CertificationActivity and
            // WC_CertificationRequirement.
            get { return mint_CECreditTypeID; }
            set
            {
                mint_CECreditTypeID = value;
                // This class raises notifications through the PropertyChangedEventArgs overload.
                // The name string must still match the property name exactly, or bound views will
                // not refresh.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CECreditTypeID"));
            }
        }
        
        /// <summary>
        /// Unit/credit type identifier
        /// </summary>
        [WC_DataStructure(true)]
        public String CECreditType
        {
            get { return mstr_CECreditType; }
            set
            {
                mstr_CECreditType = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CECreditType"));
            }
        }
        
        /// <summary>
        /// Description of Credit Type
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
        /// Length of an accreditation period in months
        /// </summary>
        [WC_DataStructure(true)]
        public int AccreditationCycleMonths
        {
            // WC_CertificationActivity.ExpirationDate adds this many months to ActivityDate.
            // Negative values count as 0, and 0 means activities of this type can never expire
            // (CanExpire is false).
            get { return mint_AccreditationCycleMonths; }
            set
            {
                // Activities holding this object re-raise their expiry notifications only when
                // their CE_CreditType reference is replaced, not when this value changes.
                mint_AccreditationCycleMonths = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccreditationCycleMonths"));
            }
        }
        
        /// <summary>
        /// Last date record changed
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime  DateChanged
        {
            // DateChanged and DateCreated default to the day the object was constructed until they
            // are loaded or assigned.
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }
        
        /// <summary>
        /// Date record created
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime  DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
            }
        }
        
        /// <summary>
        /// Login account that made changes to record
        /// </summary>
        [WC_DataStructure(true)]
        public String ChangedBy
        {
            // Starts as an empty string until assigned.
            get { return mstr_ChangedBy; }
            set
            {
                mstr_ChangedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
            }
        }

        #endregion

    }
}
