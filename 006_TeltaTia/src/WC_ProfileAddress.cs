/*
 * Holds one address for a profile as a set of properties. Each getter returns a private field, and
 * each setter stores the value and then calls the inherited OnPropertyChanged with the property's
 * name. Every property carries WC_DataStructure(true). A new instance starts with empty strings,
 * zero ids, ProfileDefault false and all four dates on the local date of construction. No property
 * checks or derives another.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    // ******************************************************************************
    //' Profile Address ~ Business Logic
    // ******************************************************************************
    public class WC_ProfileAddress : WC_DataStructureBase
    {

        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set { mint_ID = value; OnPropertyChanged(new PropertyChangedEventArgs("ID")); }
        }
        /// <summary>
        /// ProfileID links the address to a profile by number only. It starts at 0 and is not
        /// checked.
        /// </summary>
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set { mint_ProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ProfileID")); }
        }
        [WC_DataStructure(true)]
        public string Address1
        {
            get { return mstr_Address1; }
            set { mstr_Address1 = value; OnPropertyChanged(new PropertyChangedEventArgs("Address1")); }
        }
        [WC_DataStructure(true)]
        public string Address2
        {
            get { return mstr_Address2; }
            set { mstr_Address2 = value; OnPropertyChanged(new PropertyChangedEventArgs("Address2")); }
        }
        [WC_DataStructure(true)]
        public string City
        {
            get { return mstr_City; }
            set { mstr_City = value; OnPropertyChanged(new PropertyChangedEventArgs("City")); }
        }
        [WC_DataStructure(true)]
        public string State
        {
            get { return mstr_State; }
            set { mstr_State = value; OnPropertyChanged(new PropertyChangedEventArgs("State")); }
        }
        /// <summary>
        /// Zip and ZipExt are strings, not numbers, so a value with leading zeros is stored exactly
        /// as given. Neither setter checks length or format.
        /// </summary>
        [WC_DataStructure(true)]
        public string Zip
        {
            get { return mstr_Zip; }
            set { mstr_Zip = value; OnPropertyChanged(new PropertyChangedEventArgs("Zip")); }
        }
        [WC_DataStructure(true)]
        public string ZipExt
        {
            get { return mstr_ZipExt; }
            set { mstr_ZipExt = value; OnPropertyChanged(new PropertyChangedEventArgs("ZipExt")); }
        }
        [WC_DataStructure(true)]
        public string County
        {
            get { return mstr_County; }
            set { mstr_County = value; OnPropertyChanged(new PropertyChangedEventArgs("County")); }
        }
        [WC_DataStructure(true)]
        public string Country
        {
            get { return mstr_Country; }
            set { mstr_Country = value; OnPropertyChanged(new PropertyChangedEventArgs("Country")); }
        }
        /// <summary>
        /// AddressTypeID and AddressType are kept separately. Setting the id does not fill in the
        /// type text, or the reverse.
        /// </summary>
        [WC_DataStructure(true)]
        public int AddressTypeID
        {
            get { return mint_AddressTypeID; }
            set { mint_AddressTypeID = value; OnPropertyChanged(new PropertyChangedEventArgs("AddressTypeID")); }
        }
        [WC_DataStructure(true)]
        public string AddressType
        {
            get { return mstr_AddressType; }
            set { mstr_AddressType = value; OnPropertyChanged(new PropertyChangedEventArgs("AddressType")); }
        }
        /// <summary>
        /// Nothing here clears ProfileDefault on other addresses of the same profile, so several
        /// instances can hold true at once.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ProfileDefault
        {
            get { return mbol_ProfileDefault; }
            set { mbol_ProfileDefault = value; OnPropertyChanged(new PropertyChangedEventArgs("ProfileDefault")); }
        }
        /// <summary>
        /// No ordering between StartDate and EndDate is enforced, so an EndDate earlier than
        /// StartDate is accepted. Both default to the construction date, so a new instance has a
        /// zero-length range.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime StartDate
        {
            get { return mdte_StartDate; }
            set { mdte_StartDate = value; OnPropertyChanged(new PropertyChangedEventArgs("StartDate")); }
        }
        [WC_DataStructure(true)]
        public DateTime EndDate
        {
            get { return mdte_EndDate; }
            set { mdte_EndDate = value; OnPropertyChanged(new PropertyChangedEventArgs("EndDate")); }
        }
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; OnPropertyChanged(new PropertyChangedEventArgs("Descr")); }
        }
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set { mdte_DateCreated = value; OnPropertyChanged(new PropertyChangedEventArgs("DateCreated")); }
        }
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set { mdte_DateChanged = value; OnPropertyChanged(new PropertyChangedEventArgs("DateChanged")); }
        }


        // ******************************************************************************
        // ' Private Members
        // ******************************************************************************

        private int mint_ID = 0;
        private int mint_ProfileID = 0;
        private string mstr_Address1 = "";
        private string mstr_Address2 = "";
        private string mstr_City = "";
        private string mstr_State = "";
        private string mstr_Zip = "";
        private string mstr_ZipExt = "";
        private string mstr_County = "";
        private string mstr_Country = "";
        private int mint_AddressTypeID = 0;
        private string mstr_AddressType = "";
        private bool mbol_ProfileDefault = false;
        /// <summary>
        /// Each date field reads DateTime.Today when the instance is created, so its default is
        /// that day's local date at midnight.
        /// </summary>
        private DateTime mdte_StartDate = DateTime.Today;
        private DateTime mdte_EndDate = DateTime.Today;
        private string mstr_Descr = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;

    }

}
