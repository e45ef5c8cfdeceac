/*
 * Holds one ad campaign agreement record in the same bindable pattern as WC_AdCampaign. Each
 * property has a private backing field with a default and the WC_DataStructure(true) attribute.
 * Each setter stores the value and then calls OnPropertyChanged with PropertyChangedEventArgs that
 * name the property. From AgreementID through WorkingWithProfileID, its fields match WC_AdCampaign
 * in name, type and default, except that AgreementTypeID stands where the campaign has
 * AdCampaignTypeID. After those, it adds contract, project, invoicing, class, status and quantity
 * fields. No setter compares the old and new values, so every assignment raises a notification.
 */
using System;

namespace TeltaTia
{
    public class WC_AdCampaignAgreement : WC_DataStructureBase
    {
        /// <summary>
        /// AgreementID starts at 0, like every int field in this class, and nothing here tells 0
        /// apart from a real identifier.
        /// </summary>
        private int mint_AgreementID = 0;
        [WC_DataStructure(true)]
        public int AgreementID
        {
            get { return this.mint_AgreementID; }
            // The notification fires after the field is written, so handlers that read AgreementID
            // back see the new value. It also fires when the value is unchanged.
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

        /// <summary>
        /// WC_AdCampaign names this value AdCampaignTypeID, so a copy that matches properties by
        /// name between the two classes would skip this pair.
        /// </summary>
        private int mint_AgreementTypeID = 0;
        [WC_DataStructure(true)]
        public int AgreementTypeID
        {
            get { return this.mint_AgreementTypeID; }
            set { this.mint_AgreementTypeID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AgreementTypeID")); }
        }

        /// <summary>
        /// String fields default to the empty string, not null, though a setter accepts null and
        /// stores it as given.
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
        /// Quota, Target, InitialInvestmentRecoup and the splits are double, so arithmetic on them
        /// rounds in binary. For example, 0.1 + 0.2 yields 0.30000000000000004.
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
        /// No code keeps Split_Client and Split_Seller in any relation to each other, such as a
        /// fixed total.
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

        /// <summary>
        /// AssignedTo is a plain int with the same 0 default, and it is not checked against any
        /// list of valid values here.
        /// </summary>
        private int mint_AssignedTo = 0;
        [WC_DataStructure(true)]
        public int AssignedTo
        {
            get { return this.mint_AssignedTo; }
            set { this.mint_AssignedTo = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedTo")); }
        }

        /// <summary>
        /// Today is evaluated for each instance at construction and gives midnight local time. As a
        /// result, StartDate, EndDate and ContractDate all begin equal on a new object.
        /// </summary>
        private DateTime mdte_StartDate = System.DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime StartDate
        {
            get { return this.mdte_StartDate; }
            set { this.mdte_StartDate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("StartDate")); }
        }

        /// <summary>
        /// No setter checks EndDate against StartDate or ContractDate, so an end date before the
        /// start is stored as given.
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
            // Setting Closed has no effect beyond the notification, and nothing here stops changes
            // to other fields of a closed agreement.
            set { this.mbol_Closed = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Closed")); }
        }

        private int mint_WorkingWithProfileID = 0;
        [WC_DataStructure(true)]
        public int WorkingWithProfileID
        {
            get { return this.mint_WorkingWithProfileID; }
            set { this.mint_WorkingWithProfileID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WorkingWithProfileID")); }
        }

        private DateTime mdte_ContractDate = System.DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime ContractDate
        {
            get { return this.mdte_ContractDate; }
            set { this.mdte_ContractDate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContractDate")); }
        }

        private int mint_ProjectID = 0;
        [WC_DataStructure(true)]
        public int ProjectID
        {
            get { return this.mint_ProjectID; }
            set { this.mint_ProjectID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProjectID")); }
        }

        /// <summary>
        /// InvoiceMethod is stored as a plain int with no range check, so any value, including a
        /// negative one, is accepted.
        /// </summary>
        private int mint_InvoiceMethod = 0;
        [WC_DataStructure(true)]
        public int InvoiceMethod
        {
            get { return this.mint_InvoiceMethod; }
            set { this.mint_InvoiceMethod = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InvoiceMethod")); }
        }

        private int mint_ClassID = 0;
        [WC_DataStructure(true)]
        public int ClassID
        {
            get { return this.mint_ClassID; }
            set { this.mint_ClassID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ClassID")); }
        }

        /// <summary>
        /// StatusID is an int here, while WC_AdCampaign keeps Status as free text, so the two
        /// cannot be copied one to one.
        /// </summary>
        private int mint_StatusID = 0;
        [WC_DataStructure(true)]
        public int StatusID
        {
            get { return this.mint_StatusID; }
            set { this.mint_StatusID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("StatusID")); }
        }

        private int mint_AdQuantityPerUnitType = 0;
        [WC_DataStructure(true)]
        public int AdQuantityPerUnitType
        {
            get { return this.mint_AdQuantityPerUnitType; }
            // The literal "AdQuantityPerUnitType" must match the property name, or listeners bound
            // to that name receive no updates.
            set { this.mint_AdQuantityPerUnitType = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdQuantityPerUnitType")); }
        }
    }
}
