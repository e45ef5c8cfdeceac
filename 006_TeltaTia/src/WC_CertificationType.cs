using System;
using System.Collections.Generic;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    /// <summary>
    /// Data type representing a certification type, such as for a more specific grade of certification.
    /// </summary>
    public class WC_CertificationType : WC_DataStructureBase
    {
        /// <summary>
        /// Stores value of CertificationTypeID
        /// </summary>
        private int mint_CertificationTypeID = 0;
        
        /// <summary>
        /// Stores value of Name
        /// </summary>
        private String mstr_Name = "";
        
        /// <summary>
        /// Stores value of Description
        /// </summary>
        private String mstr_Description = "";
        
        /// <summary>
        /// Stores value of LengthOfCertification
        /// </summary>
        private int mint_LengthOfCertification = 0;

        /// <summary>
        /// Stores value of CertificationRequirements
        /// </summary>
        private List<WC_CertificationRequirement> mlst_CertificationRequirements;

        #region Member Variables
        
        /// <summary>
        /// Primary key of the certification type
        /// </summary>
        [WC_DataStructure(true)]
        public int CertificationTypeID
        {
            // Referenced by WC_CertificationRequirement.CertificationTypeID and
            // WC_ProfileCertificationType.CertificationTypeID.
            get { return mint_CertificationTypeID; }
            set
            {
                mint_CertificationTypeID = value;
                OnPropertyChanged("CertificationTypeID");
            }
        }

        /// <summary>
        /// Name of the certification type
        /// </summary>
        [WC_DataStructure(true)]
        public String Name
        {
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
                OnPropertyChanged("Name");
            }
        }

        /// <summary>
        /// Description of the certification type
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
        /// Number of months before the certification expires
        /// </summary>
        [WC_DataStructure(true)]
        public int LengthOfCertification
        {
            // WC_ProfileCertificationType.ExpirationDate adds this many months to the later of the
            // certification and reinstated dates. Negative values count as 0, and 0 makes the
            // expiration date equal that start date.
            get { return mint_LengthOfCertification; }
            set
            {
                mint_LengthOfCertification = value;
                OnPropertyChanged("LengthOfCertification");
            }
        }

        /// <summary>
        /// Requirements tied to the certification type
        /// </summary>
        public List<WC_CertificationRequirement> CertificationRequirements
        {
            // The constructor never creates this list, so it is null until assigned. Only
            // replacing the list raises a notification.
            get { return mlst_CertificationRequirements; }
            set
            {
                mlst_CertificationRequirements = value;
                OnPropertyChanged("CertificationRequirements");
            }
        }

        #endregion
        
        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_CertificationType()
        {
        }
    }
}
