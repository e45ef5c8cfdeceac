/*
 * Holds one ARB record as a plain data object with nine private fields and fixed defaults. Each
 * field is exposed through a property whose setter stores the value and then calls the base
 * class's OnPropertyChanged with that property's name. Every public property carries
 * WC_DataStructure(true). No property checks or converts its input, so any int, string, bool or
 * double is kept as given.
 */
using System.Xml.Serialization;

namespace TeltaTia
{
    /// <summary>
    /// Inherits OnPropertyChanged from WC_DataStructureBase, and every setter below relies on it to
    /// announce changes.
    /// </summary>
    public class WC_ARB : WC_DataStructureBase
    {
        public WC_ARB()
        {
        }

        /// <summary>
        /// Numeric fields start at 0, strings at the empty string rather than null, and the flag at
        /// false, so a new instance reads as an all-default record until its setters run.
        /// </summary>
        private int mint_ARBID = 0;
        private string mstr_SubscriptionKey = "";
        private string mstr_Last4Digits = "";
        private string mstr_CCType = "";
        private int mint_PaymentTypeID = 0;
        private int mint_ProfileID = 0;
        private bool mbol_Inactive = false;
        private int mint_CC_ContactInfoID = 0;
        private double mdbl_AmountPerCycle = 0;

        /// <summary>
        /// Setters raise the notification on every assignment, even when the new value equals the
        /// stored one.
        /// </summary>
        [WC_DataStructure(true)]
        public int ARBID
        {
            get
            {
                return mint_ARBID;
            }
            set
            {
                mint_ARBID = value;
                // The name passed here has to match the property name exactly, and each setter
                // below follows the same pattern with its own name.
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ARBID"));
            }
        }
        [WC_DataStructure(true)]
        public string SubscriptionKey
        {
            get
            {
                return mstr_SubscriptionKey;
            }
            set
            {
                // Any string, including null, is stored as given, so the empty-string default
                // holds only until the first assignment.
                mstr_SubscriptionKey = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SubscriptionKey"));
            }
        }
        [WC_DataStructure(true)]
        public string Last4Digits
        {
            get
            {
                return mstr_Last4Digits;
            }
            set
            {
                mstr_Last4Digits = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Last4Digits"));
            }
        }
        [WC_DataStructure(true)]
        public string CCType
        {
            get
            {
                return mstr_CCType;
            }
            set
            {
                mstr_CCType = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CCType"));
            }
        }
        [WC_DataStructure(true)]
        public int PaymentTypeID
        {
            get
            {
                return mint_PaymentTypeID;
            }
            set
            {
                mint_PaymentTypeID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PaymentTypeID"));
            }
        }
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get
            {
                return mint_ProfileID;
            }
            set
            {
                mint_ProfileID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID"));
            }
        }
        [WC_DataStructure(true)]
        public bool Inactive
        {
            get
            {
                return mbol_Inactive;
            }
            set
            {
                mbol_Inactive = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Inactive"));
            }
        }
        [WC_DataStructure(true)]
        public int CC_ContactInfoID
        {
            get
            {
                return mint_CC_ContactInfoID;
            }
            set
            {
                mint_CC_ContactInfoID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CC_ContactInfoID"));
            }
        }
        /// <summary>
        /// Kept as a double, so the amount is a binary floating-point value, and no rounding to
        /// cents happens here.
        /// </summary>
        [WC_DataStructure(true)]
        public double AmountPerCycle
        {
            get
            {
                return mdbl_AmountPerCycle;
            }
            set
            {
                mdbl_AmountPerCycle = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AmountPerCycle"));
            }
        }
    }
}
