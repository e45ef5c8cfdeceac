/*
 * Holds one ad campaign record as a bindable object. Each public property has a private backing
 * field with a default and carries the WC_DataStructure(true) attribute. Each setter stores the
 * value and then calls the base OnPropertyChanged with PropertyChangedEventArgs that name the
 * property. No setter validates or compares values, so assigning the current value again still
 * raises a notification. Listeners therefore get one event per assignment, in the order the
 * assignments happen.
 */
using System;

namespace TeltaTia
{
    public class WC_AdCampaign : WC_DataStructureBase
    {
        /// <summary>
        /// Zero is the default for this and every other int field in the class, and nothing here
        /// tells 0 apart from a real identifier.
        /// </summary>
        private int mint_AdCampaignID = 0;
        [WC_DataStructure(true)]
        public int AdCampaignID
        {
            get { return this.mint_AdCampaignID; }
            // The string passed to PropertyChangedEventArgs must equal the property name exactly.
            // If a rename misses the literal, listeners keyed on "AdCampaignID" never hear of
            // changes.
            set { this.mint_AdCampaignID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdCampaignID")); }
        }

        /// <summary>
        /// WC_AdCampaignAgreement has an AgreementID property with the same name and type, but
        /// nothing in this class makes the two values match.
        /// </summary>
        private int mint_AgreementID = 0;
        [WC_DataStructure(true)]
        public int AgreementID
        {
            get { return this.mint_AgreementID; }
            set { this.mint_AgreementID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AgreementID")); }
        }

        private int mint_ProfileID = 0;
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return this.mint_ProfileID; }
            set { this.mint_ProfileID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID")); }
        }

        private int mint_SalesID = 0;
        [WC_DataStructure(true)]
        public int SalesID
        {
            get { return this.mint_SalesID; }
            set { this.mint_SalesID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SalesID")); }
        }

        private int mint_AdCampaignTypeID = 0;
        [WC_DataStructure(true)]
        public int AdCampaignTypeID
        {
            get { return this.mint_AdCampaignTypeID; }
            set { this.mint_AdCampaignTypeID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdCampaignTypeID")); }
        }

        /// <summary>
        /// Text fields start as the empty string rather than null, so string members can be called
        /// on a new object. A setter still stores null if it is given null.
        /// </summary>
        private string mstr_Descr = "";
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return this.mstr_Descr; }
            set { this.mstr_Descr = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr")); }
        }

        private string mstr_Notes = "";
        [WC_DataStructure(true)]
        public string Notes
        {
            get { return this.mstr_Notes; }
            set { this.mstr_Notes = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Notes")); }
        }

        /// <summary>
        /// Quota, Target, InitialInvestmentRecoup and both split values are double, so they round
        /// in binary floating point. For example, 0.1 plus 0.2 gives 0.30000000000000004, not 0.3.
        /// </summary>
        private double mdbl_Quota = 0;
        [WC_DataStructure(true)]
        public double Quota
        {
            get { return this.mdbl_Quota; }
            set { this.mdbl_Quota = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Quota")); }
        }

        private double mdbl_Target = 0;
        [WC_DataStructure(true)]
        public double Target
        {
            get { return this.mdbl_Target; }
            set { this.mdbl_Target = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Target")); }
        }

        private double mdbl_InitialInvestmentRecoup = 0;
        [WC_DataStructure(true)]
        public double InitialInvestmentRecoup
        {
            get { return this.mdbl_InitialInvestmentRecoup; }
            set { this.mdbl_InitialInvestmentRecoup = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InitialInvestmentRecoup")); }
        }

        /// <summary>
        /// Split_Client and Split_Seller are set independently, and nothing here keeps them within
        /// a range or summing to any total.
        /// </summary>
        private double mdbl_Split_Client = 0;
        [WC_DataStructure(true)]
        public double Split_Client
        {
            get { return this.mdbl_Split_Client; }
            set { this.mdbl_Split_Client = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Split_Client")); }
        }

        private double mdbl_Split_Seller = 0;
        [WC_DataStructure(true)]
        public double Split_Seller
        {
            get { return this.mdbl_Split_Seller; }
            set { this.mdbl_Split_Seller = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Split_Seller")); }
        }

        private int mint_AssignedTo = 0;
        [WC_DataStructure(true)]
        public int AssignedTo
        {
            get { return this.mint_AssignedTo; }
            set { this.mint_AssignedTo = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedTo")); }
        }

        /// <summary>
        /// DateTime.Today is read each time an instance is constructed and gives midnight local
        /// time of that day. Objects built on different days therefore get different defaults.
        /// </summary>
        private DateTime mdte_StartDate = System.DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime StartDate
        {
            get { return this.mdte_StartDate; }
            set { this.mdte_StartDate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("StartDate")); }
        }

        /// <summary>
        /// EndDate has the same default as StartDate, so a new campaign starts and ends on one day.
        /// No setter checks that EndDate is not earlier than StartDate.
        /// </summary>
        private DateTime mdte_EndDate = System.DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime EndDate
        {
            get { return this.mdte_EndDate; }
            set { this.mdte_EndDate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EndDate")); }
        }

        private bool mbol_Closed = false;
        [WC_DataStructure(true)]
        public bool Closed
        {
            get { return this.mbol_Closed; }
            // The notification is raised after the field is stored, so a handler that reads Closed
            // during the event sees the new value.
            set { this.mbol_Closed = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Closed")); }
        }

        private int mint_WorkingWithProfileID = 0;
        [WC_DataStructure(true)]
        public int WorkingWithProfileID
        {
            get { return this.mint_WorkingWithProfileID; }
            set { this.mint_WorkingWithProfileID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WorkingWithProfileID")); }
        }

        /// <summary>
        /// Status is free text, unlike the int ID fields, and no code here ties it to PhaseID.
        /// </summary>
        private string mstr_Status = "";
        [WC_DataStructure(true)]
        public string Status
        {
            get { return this.mstr_Status; }
            set { this.mstr_Status = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Status")); }
        }

        private int mint_AdAgreementYearID = 0;
        [WC_DataStructure(true)]
        public int AdAgreementYearID
        {
            get { return this.mint_AdAgreementYearID; }
            set { this.mint_AdAgreementYearID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdAgreementYearID")); }
        }

        private int mint_PhaseID = 0;
        [WC_DataStructure(true)]
        public int PhaseID
        {
            get { return this.mint_PhaseID; }
            set { this.mint_PhaseID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PhaseID")); }
        }
    }
}
