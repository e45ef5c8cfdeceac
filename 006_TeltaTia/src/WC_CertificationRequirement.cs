using System;
using System.Linq;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data type representing a individual certification requirement
    /// </summary>
    public class WC_CertificationRequirement : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of CertificationRequirementID
        /// </summary>
        private int mint_CertificationRequirementID = 0;
        
        /// <summary>
        /// Stores value of CertificationTypeID
        /// </summary>
        private int mint_CertificationTypeID = 0;
        
        /// <summary>
        /// Stores value of CECreditTypeID
        /// </summary>
        private int mint_CECreditTypeID = 0;
        
        /// <summary>
        /// Stores value of NumberOfUnitsRequired
        /// </summary>
        private decimal mdbl_NumberOfUnitsRequired = 0;

        /// <summary>
        /// Stores value of NumberOfUnitsEarned
        /// </summary>
        private decimal mdbl_NumberOfUnitsEarned = 0;

        /// <summary>
        /// Stores value of NumberOfUnitsEarnedWhenCertificationExpires
        /// </summary>
        private decimal mdbl_NumberOfUnitsEarnedWhenCertificationExpires = 0;

        /// <summary>
        /// Stores value of CertificationType
        /// </summary>
        private WC_CertificationType mobj_CertificationType;
        
        /// <summary>
        /// Stores value of CE_CreditType
        /// </summary>
        private WC_CE_CreditType mobj_CE_CreditType = null;

        #region Member Variables
        
        /// <summary>
        /// Primary key of the certification requirement
        /// </summary>
        [WC_DataStructure(true)]
        public int CertificationRequirementID
        {
            get { return mint_CertificationRequirementID; }
            set
            {
                mint_CertificationRequirementID = value;
                OnPropertyChanged("CertificationRequirementID");
            }
        }

        /// <summary>
        /// Certification type associated with the requirement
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
        /// Unit type associated with the requirement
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
        /// Number of units required to fulfill the requirement
        /// </summary>
        [WC_DataStructure(true)]
        public decimal NumberOfUnitsRequired
        {
            get { return mdbl_NumberOfUnitsRequired; }
            set
            {
                mdbl_NumberOfUnitsRequired = value;
                OnPropertyChanged("NumberOfUnitsRequired");
            }
        }

        /// <summary>
        /// Certification type associated with the requirement
        /// </summary>
        public WC_CertificationType CertificationType
        {
            get { return mobj_CertificationType; }
            set
            {
                mobj_CertificationType = value;
                OnPropertyChanged("CertificationType");
            }
        }
        
        /// <summary>
        /// Unit type credit based on CECreditTypeID
        /// </summary>
        public WC_CE_CreditType CE_CreditType
        {
            get { return mobj_CE_CreditType; }
            set
            {
                mobj_CE_CreditType = value;
                OnPropertyChanged("CE_CreditType");
            }
        }

        /// <summary>
        /// Number of units that the user has earned for the requirement
        /// </summary>
        public decimal NumberOfUnitsEarned
        {
            // Unlike NumberOfUnitsRequired, this value carries no WC_DataStructure attribute. It
            // is set from outside this class rather than derived here.
            get { return mdbl_NumberOfUnitsEarned; }
            set
            {
                mdbl_NumberOfUnitsEarned = value;
                OnPropertyChanged("NumberOfUnitsEarned");
                // NumberOfUnitsRemaining is computed from this value, so bound views need to hear
                // that it changed as well.
                OnPropertyChanged("NumberOfUnitsRemaining");
            }
        }

        /// <summary>
        /// Number of units that the user has earned for the requirement when their certification expires
        /// (only units earned prior to expiration are considered)
        /// </summary>
        public decimal NumberOfUnitsEarnedWhenCertificationExpires
        {
            // This total can be lower than NumberOfUnitsEarned, because it counts only units
            // earned before the certification expires.
            get { return mdbl_NumberOfUnitsEarnedWhenCertificationExpires; }
            set
            {
                mdbl_NumberOfUnitsEarnedWhenCertificationExpires = value;
                OnPropertyChanged("NumberOfUnitsEarnedWhenCertificationExpires");
                // Paired with the remaining-at-expiry figure, which is computed from this value.
                OnPropertyChanged("NumberOfUnitsRemainingWhenCertificationExpires");
            }
        }

        /// <summary>
        /// How many units does the user have remaining until this requirement is fulfilled.
        /// </summary>
        public decimal NumberOfUnitsRemaining
        {
            get
            {
                // Clamped at zero, so over-earning never shows as a negative balance. With 12
                // required and 7.5 earned the result is 4.5; with 15 earned it is 0, not -3.
                return Math.Max(0, NumberOfUnitsRequired - NumberOfUnitsEarned);
            }
        }

        /// <summary>
        /// How many units does the user have remaining until this requirement is fulfilled when their certification expires
        /// (only units earned prior to expiration are considered)
        /// </summary>
        public decimal NumberOfUnitsRemainingWhenCertificationExpires
        {
            get
            {
                // Same clamp as NumberOfUnitsRemaining, but against the expiry-bounded total. With
                // 12 required and 10 earned before expiry the result is 2, even if later credits
                // bring the plain remaining figure to 0.
                return Math.Max(0, NumberOfUnitsRequired - NumberOfUnitsEarnedWhenCertificationExpires);
            }
        }

        #endregion
        
        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_CertificationRequirement()
        {
        }
    }
}
