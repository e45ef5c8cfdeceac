/*
 * Holds one phone record for a profile. Each setter stores its field and then raises
 * OnPropertyChanged with the property's name, and each property carries WC_DataStructure(true).
 * Only System is imported, so PropertyChangedEventArgs is written with its full
 * System.ComponentModel namespace. Both dates default to the local date at construction.
 */
using System;

namespace TeltaTia
{

    // ******************************************************************************
    // ' WC_ProfilePhone Business Logic
    // ******************************************************************************
    public class WC_ProfilePhone : WC_DataStructureBase
    {

        [WC_DataStructure(true)]
        public int ProfilePhoneID
        {
            get { return mint_ProfilePhoneID; }
            set { mint_ProfilePhoneID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfilePhoneID")); }
        }
        /// <summary>
        /// ProfileID ties the phone to a profile by number only. It starts at 0.
        /// </summary>
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set { mint_ProfileID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID")); }
        }
        /// <summary>
        /// Phone is kept as the raw string given, with no parsing or format check.
        /// </summary>
        [WC_DataStructure(true)]
        public string Phone
        {
            get { return mstr_Phone; }
            set { mstr_Phone = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Phone")); }
        }
        /// <summary>
        /// PhoneType is free text rather than an id, so any string is accepted.
        /// </summary>
        [WC_DataStructure(true)]
        public string PhoneType
        {
            get { return mstr_PhoneType; }
            set { mstr_PhoneType = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PhoneType")); }
        }
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr")); }
        }
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set { mdte_DateCreated = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated")); }
        }
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set { mdte_DateChanged = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged")); }
        }

        private int mint_ProfilePhoneID = 0;
        private int mint_ProfileID = 0;
        private string mstr_Phone = "";
        private string mstr_PhoneType = "";
        private string mstr_Descr = "";
        /// <summary>
        /// DateCreated and DateChanged are each set from DateTime.Today when the instance is built,
        /// and neither setter updates the other.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;

    }
}
