/*
 * Holds the name, postal address, phone and email of a card contact, along with CC_TransactionID
 * and two flags, IsCCAddress and IsRefund. Each of these fields starts at zero, false or an empty
 * string, so a new instance reads no null from them until a caller assigns one. Most setters store
 * the value and then pass the property's own name to the base OnPropertyChanged. FirstName,
 * LastName, OrgName and NameOnCard do not call it and carry no WC_DataStructureAttribute. Name is
 * the one computed member: when it is blank, it fills itself from FirstName and LastName.
 */
using System.Runtime.CompilerServices;

namespace TeltaTia
{
    public class WC_CreditCardContactInfo : WC_DataStructureBase
    {

        #region Fields
        private int mint_ID = 0;
        /// <summary>
        /// Backing store for Name. Besides the setter, the Name getter also writes here whenever
        /// the stored value is blank.
        /// </summary>
        private string mstr_Name = "";
        private string mstr_Address1 = "";
        private string mstr_Address2 = "";
        private string mstr_City = "";
        private string mstr_State = "";
        private string mstr_Zip = "";
        private string mstr_ZipExt = "";
        private string mstr_County = "";
        private string mstr_Country = "";
        private string mstr_Phone = "";
        private string mstr_Ext = "";
        private string mstr_Email = "";
        /// <summary>
        /// IsCCAddress, CC_TransactionID and IsRefund default to false, 0 and false. They change
        /// only through their own setters.
        /// </summary>
        private bool mbol_IsCCAddress = false;
        private int mint_CC_TransactionID = 0;
        private bool mbol_IsRefund = false;

        /// <summary>
        /// FirstName, LastName and OrgName are plain stored values with no change notification.
        /// FirstName and LastName feed the Name fallback.
        /// </summary>
        private string mstr_FirstName = "";
        private string mstr_LastName = "";
        private string mstr_OrgName = "";


        #endregion

        #region Constructors
        public WC_CreditCardContactInfo()
        {

        }
        #endregion

        #region Properties
        [WC_DataStructureAttribute(true)]
        public int ID
        {
            get => mint_ID;
            set
            {
                mint_ID = value;
                OnPropertyChanged(nameof(ID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Name
        {
            // When the stored name is null, empty or only whitespace, the getter builds FirstName,
            // a space and LastName, and stores the result. Later changes to FirstName or LastName
            // do not alter a name already built. Example: "Ann" and "Lee" give "Ann Lee". If both
            // parts are empty or null, the result is a single space, which is still whitespace, so
            // the next read builds it again. This fill-in does not call OnPropertyChanged.
            get
            {
                if (string.IsNullOrWhiteSpace(mstr_Name))
                {
                    mstr_Name = mstr_FirstName + " " + mstr_LastName;
                }
                return mstr_Name;
            }
            set
            {
                // Assigning a blank or null value here turns the fallback back on for the next
                // read.
                mstr_Name = value;
                OnPropertyChanged(nameof(Name));
            }
        }

        public string FirstName
        {
            get => mstr_FirstName;
            // Setting this does not refresh a Name already built from it.
            set => mstr_FirstName = value;
        }

        public string LastName
        {
            get => mstr_LastName;
            set => mstr_LastName = value;
        }

        public string OrgName
        {
            get => mstr_OrgName;
            set => mstr_OrgName = value;
        }

        /// <summary>
        /// Auto-property with no initialiser, so it is null until assigned, unlike the other
        /// strings here that start empty.
        /// </summary>
        public string NameOnCard { get; set; }

        [WC_DataStructureAttribute(true)]
        public string Address1
        {
            get => mstr_Address1;
            set
            {
                mstr_Address1 = value;
                // Like every notifying setter in this class, this one compares nothing and
                // notifies even when the new value equals the old one.
                OnPropertyChanged(nameof(Address1));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Address2
        {
            get => mstr_Address2;
            set
            {
                mstr_Address2 = value;
                OnPropertyChanged(nameof(Address2));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string City
        {
            get => mstr_City;
            set
            {
                mstr_City = value;
                OnPropertyChanged(nameof(City));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string State
        {
            get => mstr_State;
            set
            {
                mstr_State = value;
                OnPropertyChanged(nameof(State));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Zip
        {
            get => mstr_Zip;
            set
            {
                mstr_Zip = value;
                OnPropertyChanged(nameof(Zip));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string ZipExt
        {
            get => mstr_ZipExt;
            set
            {
                mstr_ZipExt = value;
                OnPropertyChanged(nameof(ZipExt));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string County
        {
            get => mstr_County;
            set
            {
                mstr_County = value;
                OnPropertyChanged(nameof(County));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Country
        {
            get => mstr_Country;
            set
            {
                mstr_Country = value;
                OnPropertyChanged(nameof(Country));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Phone
        {
            get => mstr_Phone;
            set
            {
                mstr_Phone = value;
                OnPropertyChanged(nameof(Phone));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Ext
        {
            get => mstr_Ext;
            set
            {
                mstr_Ext = value;
                OnPropertyChanged(nameof(Ext));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Email
        {
            get => mstr_Email;
            set
            {
                mstr_Email = value;
                OnPropertyChanged(nameof(Email));
            }
        }
        [WC_DataStructureAttribute(true)]
        public bool IsCCAddress
        {
            get => mbol_IsCCAddress;
            set
            {
                mbol_IsCCAddress = value;
                OnPropertyChanged(nameof(IsCCAddress));
            }
        }

        [WC_DataStructureAttribute(true)]
        public int CC_TransactionID
        {
            get => mint_CC_TransactionID;
            set
            {
                mint_CC_TransactionID = value;
                OnPropertyChanged(nameof(CC_TransactionID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public bool IsRefund
        {
            get => mbol_IsRefund;
            set
            {
                mbol_IsRefund = value;
                OnPropertyChanged(nameof(IsRefund));
            }
        }


        #endregion

        #region Methods

        #endregion
    }
}
