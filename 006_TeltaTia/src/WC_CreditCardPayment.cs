/*
 * Represents one card payment record. It holds identifiers tying the payment to a profile and a
 * payment header, the payment date and amount, the card details, a billing address, notes, audit
 * fields and the processing outcome. Each property reads its private field directly; on set, it
 * stores the value and passes its own name to the base OnPropertyChanged. There are no derived
 * values and no order required between setters. Every property carries
 * WC_DataStructureAttribute(true). Dates start at DateTime.Today, numbers at zero, Processed at
 * false and strings at empty, so a new instance has no null strings until a caller assigns one.
 */
using System;
using System.Runtime.CompilerServices;

namespace TeltaTia
{
    public class WC_CreditCardPayment : WC_DataStructureBase
    {
        #region Fields
        /// <summary>
        /// CC_PaymentID, ProfileID and PaymentHeaderID start at 0. Nothing here assigns or checks
        /// them, so 0 remains until a caller sets a value.
        /// </summary>
        private int mint_CC_PaymentID = 0;
        private int mint_ProfileID = 0;
        private int mint_PaymentHeaderID = 0;
        /// <summary>
        /// DateTime.Today is midnight of the current local day, so a payment made without an
        /// explicit date has no time part. The same holds for DateCreated and DateChanged.
        /// </summary>
        private DateTime mdte_PaymentDate = DateTime.Today;
        /// <summary>
        /// Amount is a double, so totals built from it are binary floating-point values and may not
        /// match decimal sums exactly. For example, 0.1 + 0.2 gives 0.30000000000000004.
        /// </summary>
        private double mdbl_Amount = 0;
        private string mstr_CardType = "";
        /// <summary>
        /// CardNum, PIN, PhoneNum and ValidThrough are stored as strings, so leading zeros and any
        /// separators the caller supplies are kept exactly as given.
        /// </summary>
        private string mstr_CardNum = "";
        private string mstr_NameOnCard = "";
        private string mstr_Address1 = "";
        private string mstr_Address2 = "";
        private string mstr_City = "";
        private string mstr_State = "";
        private string mstr_Zip = "";
        private string mstr_ZipExt = "";
        private string mstr_Country = "";
        private string mstr_PIN = "";
        private string mstr_PhoneNum = "";
        /// <summary>
        /// ValidThrough is one free-form string, whereas WC_CreditCardTransaction keeps the month
        /// and year as separate integers and formats them on demand.
        /// </summary>
        private string mstr_ValidThrough = "";
        private string mstr_Notes = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_ChangedBy = "";
        /// <summary>
        /// TransactionResult and Processed stay empty and false until a caller records an outcome.
        /// Nothing in this class sets them.
        /// </summary>
        private string mstr_TransactionResult = "";
        private bool mbol_Processed = false;
        #endregion

        #region Constructors
        public WC_CreditCardPayment()
        {

        }
        #endregion

        #region Properties
        [WC_DataStructureAttribute(true)]
        public int CC_PaymentID
        {
            get => mint_CC_PaymentID;
            // This setter compares nothing, so OnPropertyChanged runs on every assignment, even
            // when the value is unchanged. The same holds for every setter below.
            set
            {
                mint_CC_PaymentID = value;
                OnPropertyChanged(nameof(CC_PaymentID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public int ProfileID
        {
            get => mint_ProfileID;
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(nameof(ProfileID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public int PaymentHeaderID
        {
            get => mint_PaymentHeaderID;
            set
            {
                mint_PaymentHeaderID = value;
                OnPropertyChanged(nameof(PaymentHeaderID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public DateTime PaymentDate
        {
            get => mdte_PaymentDate;
            set
            {
                mdte_PaymentDate = value;
                OnPropertyChanged(nameof(PaymentDate));
            }
        }

        [WC_DataStructureAttribute(true)]
        public double Amount
        {
            get => mdbl_Amount;
            // No range check is made: zero or negative amounts are stored as given.
            set
            {
                mdbl_Amount = value;
                OnPropertyChanged(nameof(Amount));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string CardType
        {
            get => mstr_CardType;
            set
            {
                mstr_CardType = value;
                OnPropertyChanged(nameof(CardType));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string CardNum
        {
            get => mstr_CardNum;
            set
            {
                // The card number is passed to OnPropertyChanged by name, as with every other
                // property here, and no masking is applied in this class.
                mstr_CardNum = value;
                OnPropertyChanged(nameof(CardNum));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string NameOnCard
        {
            get => mstr_NameOnCard;
            set
            {
                mstr_NameOnCard = value;
                OnPropertyChanged(nameof(NameOnCard));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Address1
        {
            get => mstr_Address1;
            set
            {
                mstr_Address1 = value;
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
        public string PIN
        {
            get => mstr_PIN;
            set
            {
                mstr_PIN = value;
                OnPropertyChanged(nameof(PIN));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string PhoneNum
        {
            get => mstr_PhoneNum;
            set
            {
                mstr_PhoneNum = value;
                OnPropertyChanged(nameof(PhoneNum));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string ValidThrough
        {
            get => mstr_ValidThrough;
            set
            {
                mstr_ValidThrough = value;
                OnPropertyChanged(nameof(ValidThrough));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Notes
        {
            get => mstr_Notes;
            set
            {
                mstr_Notes = value;
                OnPropertyChanged(nameof(Notes));
            }
        }

        [WC_DataStructureAttribute(true)]
        public DateTime DateCreated
        {
            get => mdte_DateCreated;
            set
            {
                // DateCreated, DateChanged and ChangedBy are not touched when other properties
                // change. Callers must set them to keep the audit fields current.
                mdte_DateCreated = value;
                OnPropertyChanged(nameof(DateCreated));
            }
        }

        [WC_DataStructureAttribute(true)]
        public DateTime DateChanged
        {
            get => mdte_DateChanged;
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(nameof(DateChanged));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string ChangedBy
        {
            get => mstr_ChangedBy;
            set
            {
                mstr_ChangedBy = value;
                OnPropertyChanged(nameof(ChangedBy));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string TransactionResult
        {
            get => mstr_TransactionResult;
            set
            {
                mstr_TransactionResult = value;
                OnPropertyChanged(nameof(TransactionResult));
            }
        }

        [WC_DataStructureAttribute(true)]
        public bool Processed
        {
            get => mbol_Processed;
            set
            {
                // Processed is a plain flag. Setting it does not touch TransactionResult, and
                // setting TransactionResult does not touch it.
                mbol_Processed = value;
                OnPropertyChanged(nameof(Processed));
            }
        }
        #endregion
    }
}
