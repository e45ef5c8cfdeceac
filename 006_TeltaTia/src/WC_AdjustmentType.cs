/*
 * Holds one adjustment type definition: a numeric ID, a short name, a description, three account
 * strings, a normal-balance string, creation and change dates, flags for cash basis and reversing
 * entries, and an accounting package ID. Every property is marked WC_DataStructure(true). Each
 * setter stores the value and passes its name to the base class's OnPropertyChanged. Nothing here
 * checks values or relates fields to one another.
 */
using System;
using System.Xml.Serialization;

namespace TeltaTia
{
    public class WC_AdjustmentType : WC_DataStructureBase
    {
        private int mint_AdjustmentTypeID = 0;
        private string mstr_AdjustmentType = "";
        private string mstr_Descr = "";
        private string mstr_GLAccountNum = "";
        /// <summary>
        /// Free text with no set of allowed values, so any string, including an empty one, is
        /// accepted.
        /// </summary>
        private string mstr_NormalBalance = "";
        /// <summary>
        /// Both dates default to DateTime.Today at construction and change only when a caller sets
        /// them, so editing other properties leaves DateChanged alone.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        /// <summary>
        /// GLAccountNum, DebitAccount and CreditAccount are three separate strings. None is filled
        /// from another, and all of them may be empty.
        /// </summary>
        private string mstr_DebitAccount = "";
        private string mstr_CreditAccount = "";
        /// <summary>
        /// Both flags default to false and are independent, so setting one affects neither the
        /// other nor any account field.
        /// </summary>
        private bool mbol_CashBasis = false;
        /// <summary>
        /// Has the same name as WC_AccountingPackage.AccountingPackageID, but it is 0 by default
        /// and is never checked against any package here.
        /// </summary>
        private int mint_AccountingPackageID = 0;
        private bool mbol_ReversingEntry = false;

        public WC_AdjustmentType()
        {

        }

        /// <summary>
        /// Setters announce on every assignment, whether or not the value changes, and the name
        /// string passed must match the property's name.
        /// </summary>
        [WC_DataStructure(true)]
        public int AdjustmentTypeID
        {
            get
            {
                return mint_AdjustmentTypeID;
            }
            set
            {
                mint_AdjustmentTypeID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentTypeID"));
            }
        }
        /// <summary>
        /// WC_Adjustment has fields named AdjustmentTypeID and AdjustmentType as well, but nothing
        /// in these classes copies values between them.
        /// </summary>
        [WC_DataStructure(true)]
        public string AdjustmentType
        {
            get
            {
                return mstr_AdjustmentType;
            }
            set
            {
                mstr_AdjustmentType = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AdjustmentType"));
            }
        }
        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return mstr_Descr;
            }
            set
            {
                mstr_Descr = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
            }
        }
        [WC_DataStructure(true)]
        public string GLAccountNum
        {
            get
            {
                return mstr_GLAccountNum;
            }
            set
            {
                mstr_GLAccountNum = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("GLAccountNum"));
            }
        }
        [WC_DataStructure(true)]
        public string NormalBalance
        {
            get
            {
                return mstr_NormalBalance;
            }
            set
            {
                mstr_NormalBalance = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("NormalBalance"));
            }
        }
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get
            {
                return mdte_DateCreated;
            }
            set
            {
                mdte_DateCreated = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
            }
        }
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get
            {
                return mdte_DateChanged;
            }
            set
            {
                mdte_DateChanged = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }
        [WC_DataStructure(true)]
        public string DebitAccount
        {
            get
            {
                return mstr_DebitAccount;
            }
            set
            {
                mstr_DebitAccount = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DebitAccount"));
            }
        }
        [WC_DataStructure(true)]
        public string CreditAccount
        {
            get
            {
                return mstr_CreditAccount;
            }
            set
            {
                mstr_CreditAccount = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditAccount"));
            }
        }
        [WC_DataStructure(true)]
        public bool CashBasis
        {
            get
            {
                return mbol_CashBasis;
            }
            set
            {
                mbol_CashBasis = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CashBasis"));
            }
        }
        [WC_DataStructure(true)]
        public int AccountingPackageID
        {
            get
            {
                return mint_AccountingPackageID;
            }
            set
            {
                mint_AccountingPackageID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID"));
            }
        }
        [WC_DataStructure(true)]
        public bool ReversingEntry
        {
            get
            {
                return mbol_ReversingEntry;
            }
            set
            {
                // Stored as given, and nothing in this class reverses accounts or entries when it
                // is true.
                mbol_ReversingEntry = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ReversingEntry"));
            }
        }
    }
}
