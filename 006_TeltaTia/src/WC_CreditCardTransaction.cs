/*
 * Models one card transaction and its refund state. It holds the stored record: date, amount,
 * result, gateway and transaction identifiers, refund fields, and links to a profile, an event
 * sign-up and a web input response. It also holds values supplied only for a processing call, such
 * as the full card number, CVV2, expiry month and year, and device-encrypted card data. Stored
 * properties read a private field and notify through OnPropertyChanged on set. The per-call values
 * use plain setters or string-literal names. Several read-only members are recomputed on every
 * read: refund figures from Amount, AmountRefunded and Void, the card key from ID, and two expiry
 * strings from the month and year integers.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;
using Microsoft.VisualBasic;

namespace TeltaTia
{
    public class WC_CreditCardTransaction : WC_DataStructureBase
    {
        #region Fields
        private int mint_ID = 0;
        /// <summary>
        /// TranDate defaults to DateTime.Now, the local moment of construction including its time
        /// of day, unlike WC_CreditCardPayment, which starts at DateTime.Today.
        /// </summary>
        private DateTime mdte_TranDate = DateTime.Now;
        private string mstr_CardType = "";
        private string mstr_ProcessMethod = "";
        private double mdbl_Amount = 0;
        private bool mbol_Succeeded = false;
        private string mstr_Result = "";
        /// <summary>
        /// Only the last four digits are among the attributed properties. The full number lives in
        /// CardNum, which carries no WC_DataStructureAttribute.
        /// </summary>
        private string mstr_CardNumLast4Digits = "";
        private string mstr_IPAddress = "";
        private string mstr_ProcessedBy = "";
        private int mint_CCGatewayID = 0;
        private string mstr_TransactionID = "";
        private string mstr_AuthorizationCode = "";
        private bool mbol_RefundRequired = false;
        private string mstr_RefundReason = "";
        private string mstr_PaymentTransactionID = "";
        private string mstr_PurchaseDescr = "";
        private int mint_EventSignUpID = 0;
        private int mint_WebInputResponseID = 0;
        private bool mbol_ManuallyProcessed = false;
        /// <summary>
        /// RefundAttempts is a plain counter. Nothing in this class increments it.
        /// </summary>
        private int mint_RefundAttempts = 0;
        private int mint_ProfileID = 0;
        /// <summary>
        /// Void overrides the balance: IsRefundable is false for a void transaction whatever
        /// RefundableAmount is.
        /// </summary>
        private bool mbol_Void = false;
        private string mstr_BelbenixTransactionResponse = "";
        private string mstr_SubscriptionKey = "";

        //don't save this.  it's just incase you pass this info in via the api.
        private int mint_ValidThruMonth = 0;
        /// <summary>
        /// Zero means the value was never given. Both expiry strings turn a zero month into "00"
        /// and a zero year into all zeros.
        /// </summary>
        private int mint_ValidThruYear = 0;
        
        //used to serialize into an object to be stored in an object database--never stored in db directly
        private string mstr_CardNum = "";
        private string mstr_CVV2 = "";  //this is the 3 or 4 digit number on the back of a credit card, most Gateways will need this sent up, but not all

        // This is the amount refunded for a given transaction
        private double mdbl_AmountRefunded = 0;
        /// <summary>
        /// AmountToRefund is the amount requested for a refund. It is kept apart from
        /// AmountRefunded, so setting it changes neither RefundableAmount nor IsRefundable.
        /// </summary>
        private double mdbl_AmountToRefund = 0;
        /// <summary>
        /// Created eagerly so that CreditCardContactInfo is not null on a new transaction. The
        /// setter can still replace it with any instance, null included.
        /// </summary>
        private WC_CreditCardContactInfo mobj_CreditCardContactInfo = new WC_CreditCardContactInfo();
        /// <summary>
        /// No initialiser, so RefundResultText is null until set, unlike the other strings here,
        /// which start empty.
        /// </summary>
        private string mstr_RefundResultText;
        /// <summary>
        /// TestMode has a plain setter with no change notification.
        /// </summary>
        private bool mbol_TestMode = false;
        // These give us the ability to set certain variables from a kiosk/device
        // instead of using what's recorded in the database.
        private bool mobl_CardEncryptedWC = false;
        private bool mobl_CardEncryptedANSIX9241 = false;
        private string mstr_CardDeviceEncryptedText = "";
        private string mstr_CardDeviceSerialNumber = "";
        //we have this set for the CardDevice object to be compatible with our TMP-53 units
        public enum CardDeviceAlgorithmEnum
        {
            /// <summary>
            /// AES is the first member and therefore the enum's default value of 0, which matches
            /// the field initialiser below.
            /// </summary>
            AES,
            TDES
        }
        /// <summary>
        /// Stays AES until a caller sets CardDeviceAlgorithm.
        /// </summary>
        private CardDeviceAlgorithmEnum mstr_CardDeviceAlgorithm = CardDeviceAlgorithmEnum.AES;


        #endregion

        #region Constructors
        public WC_CreditCardTransaction()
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
        public DateTime TranDate
        {
            get => mdte_TranDate;
            set
            {
                mdte_TranDate = value;
                OnPropertyChanged(nameof(TranDate));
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
        public string ProcessMethod
        {
            get => mstr_ProcessMethod;
            set
            {
                mstr_ProcessMethod = value;
                OnPropertyChanged(nameof(ProcessMethod));
            }
        }

        [WC_DataStructureAttribute(true)]
        public double Amount
        {
            get => mdbl_Amount;
            set
            {
                mdbl_Amount = value;
                OnPropertyChanged(nameof(Amount));
            }
        }

        [WC_DataStructureAttribute(true)]
        public bool Succeeded
        {
            get => mbol_Succeeded;
            set
            {
                mbol_Succeeded = value;
                OnPropertyChanged(nameof(Succeeded));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string Result
        {
            get => mstr_Result;
            set
            {
                mstr_Result = value;
                OnPropertyChanged(nameof(Result));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string CardNumLast4Digits
        {
            get => mstr_CardNumLast4Digits;
            set
            {
                mstr_CardNumLast4Digits = value;
                OnPropertyChanged(nameof(CardNumLast4Digits));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string IPAddress
        {
            get => mstr_IPAddress;
            set
            {
                mstr_IPAddress = value;
                OnPropertyChanged(nameof(IPAddress));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string ProcessedBy
        {
            get => mstr_ProcessedBy;
            set
            {
                mstr_ProcessedBy = value;
                OnPropertyChanged(nameof(ProcessedBy));
            }
        }

        [WC_DataStructureAttribute(true)]
        public int CCGatewayID
        {
            get => mint_CCGatewayID;
            set
            {
                mint_CCGatewayID = value;
                OnPropertyChanged(nameof(CCGatewayID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string TransactionID
        {
            get => mstr_TransactionID;
            set
            {
                mstr_TransactionID = value;
                OnPropertyChanged(nameof(TransactionID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string AuthorizationCode
        {
            get => mstr_AuthorizationCode;
            set
            {
                mstr_AuthorizationCode = value;
                OnPropertyChanged(nameof(AuthorizationCode));
            }
        }

        [WC_DataStructureAttribute(true)]
        public bool RefundRequired
        {
            get => mbol_RefundRequired;
            set
            {
                mbol_RefundRequired = value;
                OnPropertyChanged(nameof(RefundRequired));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string RefundReason
        {
            get => mstr_RefundReason;
            set
            {
                mstr_RefundReason = value;
                OnPropertyChanged(nameof(RefundReason));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string PaymentTransactionID
        {
            get => mstr_PaymentTransactionID;
            set
            {
                mstr_PaymentTransactionID = value;
                OnPropertyChanged(nameof(PaymentTransactionID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string PurchaseDescr
        {
            get => mstr_PurchaseDescr;
            set
            {
                mstr_PurchaseDescr = value;
                OnPropertyChanged(nameof(PurchaseDescr));
            }
        }

        [WC_DataStructureAttribute(true)]
        public int EventSignUpID
        {
            get => mint_EventSignUpID;
            set
            {
                mint_EventSignUpID = value;
                OnPropertyChanged(nameof(EventSignUpID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public int WebInputResponseID
        {
            get => mint_WebInputResponseID;
            set
            {
                mint_WebInputResponseID = value;
                OnPropertyChanged(nameof(WebInputResponseID));
            }
        }

        [WC_DataStructureAttribute(true)]
        public bool ManuallyProcessed
        {
            get => mbol_ManuallyProcessed;
            set
            {
                mbol_ManuallyProcessed = value;
                OnPropertyChanged(nameof(ManuallyProcessed));
                // IsNotManuallyProcessed is computed from this flag, so its name is announced too;
                // listeners for the inverse see every change.
                OnPropertyChanged(nameof(IsNotManuallyProcessed));
            }
        }

        [WC_DataStructureAttribute(true)]
        public int RefundAttempts
        {
            get => mint_RefundAttempts;
            set
            {
                mint_RefundAttempts = value;
                OnPropertyChanged(nameof(RefundAttempts));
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
        public bool Void
        {
            get => mbol_Void;
            set
            {
                mbol_Void = value;
                OnPropertyChanged(nameof(Void));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string BelbenixTransactionResponse
        {
            get => mstr_BelbenixTransactionResponse;
            set
            {
                mstr_BelbenixTransactionResponse = value;
                OnPropertyChanged(nameof(BelbenixTransactionResponse));
            }
        }

        [WC_DataStructureAttribute(true)]
        public string SubscriptionKey
        {
            get => mstr_SubscriptionKey;
            set
            {
                mstr_SubscriptionKey = value;
                OnPropertyChanged(nameof(SubscriptionKey));
            }
        }

        /// <summary>
        /// Marked with WC_DataStructureAttribute(false), unlike the stored properties above, which
        /// carry true.
        /// </summary>
        [WC_DataStructureAttribute(false)]
        public double AmountRefunded
        {
            get => mdbl_AmountRefunded;
            set
            {
                mdbl_AmountRefunded = value;
                // RefundableAmount, IsRefundable and IsPartialRefund are computed from
                // AmountRefunded, so this setter announces them as well. The Amount setter
                // announces only Amount, even though RefundableAmount and IsRefundable also depend
                // on it.
                OnPropertyChanged(nameof(AmountRefunded));
                OnPropertyChanged(nameof(IsRefundable));
                OnPropertyChanged(nameof(RefundableAmount));
                OnPropertyChanged(nameof(IsPartialRefund));
            }
        }

        public string CreditCardNumberKey
        {
            // Built from ID on every read: ID 42 gives "ccid_42". A new transaction has ID 0 and
            // gives "ccid_0", so the key is distinct only once ID is set.
            get => "ccid_" + mint_ID.ToString();
        }

        /// <summary>
        /// ValidThruMonth, ValidThruYear, CardNum and CVV2 use plain setters with no
        /// OnPropertyChanged call and no WC_DataStructureAttribute.
        /// </summary>
        public int ValidThruMonth
        {
            get => mint_ValidThruMonth;
            set => mint_ValidThruMonth = value;
        }

        public int ValidThruYear
        {
            get => mint_ValidThruYear;
            set => mint_ValidThruYear = value;
        }

        public string CardNum
        {
            get => mstr_CardNum;
            set => mstr_CardNum = value;
        }

        public string CVV2
        {
            get => mstr_CVV2;
            set => mstr_CVV2 = value;
        }

        public WC_CreditCardContactInfo CreditCardContactInfo
        {
            get => mobj_CreditCardContactInfo;
            set
            {
                mobj_CreditCardContactInfo = value;
                OnPropertyChanged(nameof(CreditCardContactInfo));
            }
        }

        /// <summary>
        /// Typed as object, so reads return a boxed bool that callers must cast. The value is
        /// recomputed from ManuallyProcessed on each read.
        /// </summary>
        public object IsNotManuallyProcessed => !ManuallyProcessed;

        // This is the balance left over for a given transaction
        public double RefundableAmount
        {
            // Computed on every read. Amount 50 with AmountRefunded 20 gives 30. A refunded total
            // above Amount gives a negative result.
            get => Amount - AmountRefunded;
        }

        public bool IsRefundable
        {
            // True only when some balance remains and Void is false. Amount 50, AmountRefunded 20,
            // Void false gives true. AmountRefunded 50 leaves a balance of 0 and gives false. Void
            // true gives false at any balance.
            get
            {
                var res = false;
                if (RefundableAmount > 0 && !mbol_Void)
                {
                    res = true;
                }
                return res;
            }
        }

        public bool IsPartialRefund
        {
            // True whenever anything has been refunded, including a full refund: Amount 50 with
            // AmountRefunded 50 still reads true here, while IsRefundable reads false.
            get => AmountRefunded > 0;
        }

        // This is the amount to refund
        public double AmountToRefund
        {
            get => mdbl_AmountToRefund;
            set
            {
                mdbl_AmountToRefund = value;
                OnPropertyChanged(nameof(AmountToRefund));
            }
        }

        public string RefundResultText
        {
            get => mstr_RefundResultText;
            set
            {
                mstr_RefundResultText = value;
                OnPropertyChanged(nameof(RefundResultText));
            }
        }

        public bool TestMode
        {
            get => mbol_TestMode;
            set => mbol_TestMode = value;
        }

        //This is used to indicate whether the card information is already
        //Encrypted by a device; if so, then this process will use those
        //numbers instead of encrypting again here.
        public bool CardEncryptedWC
        {
            get => mobl_CardEncryptedWC;
            set
            {
                mobl_CardEncryptedWC = value;
                // These device properties pass string literals rather than nameof, so renaming one
                // needs its string edited to match.
                OnPropertyChanged("CardEncryptedWC");
            }
        }

        //This is used to indicate whether the card information is already
        //Encrypted by a device; if so, then this process will use those
        //numbers instead of encrypting again here.
        //this Property should pull the right entry from the connecting hardwares properties
        public bool CardEncryptedANSIX9241
        {
            get => mobl_CardEncryptedANSIX9241;
            set
            {
                mobl_CardEncryptedANSIX9241 = value;
                OnPropertyChanged("CardEncryptedANSIX9241");
            }
        }

        //this is a cache of the unique encrypted cc number in our hardware--it will need to match the encryption salt in that object to recover the encrypted number
        public string CardDeviceEncryptedText
        {
            get => mstr_CardDeviceEncryptedText;
            set
            {
                mstr_CardDeviceEncryptedText = value;
                OnPropertyChanged("CardDeviceEncryptedText");
            }
        }

        //for now we need the Hardware serialnumber to be set, later we could use it to find CardEncryptedText dynamically instead of setting it from here.
        public string CardDeviceSerialNumber
        {
            get => mstr_CardDeviceSerialNumber;
            set
            {
                mstr_CardDeviceSerialNumber = value;
                OnPropertyChanged("CardDeviceSerialNumber");
            }
        }

        //we save other parameters as integers, but the string is used in the device to device calculations
        //to get the result and let the wc_hardware object use appropriate calculations
        public string ValidThroughMonthAndYearAs4DigitString
        {
            get
            {
                // The month is padded by string length, not by value. Month 3 becomes "03", 12
                // stays "12" and 0 becomes "00". Any longer string falls back to "00", and a
                // two-character value such as 13 passes through unchecked.
                var strMonth = mint_ValidThruMonth.ToString();
                var strYear = mint_ValidThruYear.ToString();
                switch (strMonth.Length)
                {
                    case 1:
                        strMonth = "0" + strMonth;
                        break;
                    case 2:
                        break;
                    default:
                        strMonth = "00";
                        break;
                }
                // A two-digit year is kept, and a four-digit year is cut to its last two digits
                // with Strings.Right. Any other length, including an unset 0, becomes "00".
                // Example: month 3 and year 2027 give "0327".
                switch (strYear.Length)
                {
                    case 2:
                        break;
                    case 4:
                        strYear = Strings.Right(strYear, 2);
                        break;
                    default:
                        strYear = "00";
                        break;
                }
                return strMonth + strYear;
            }
        }

        //we save other parameters as integers, but the string is used in the device to device calculations
        //to get the result and let the wc_hardware object use appropriate calculations
        public string ValidThroughMonthAndYearAs6DigitString
        {
            get
            {
                var strMonth = mint_ValidThruMonth.ToString();
                var strYear = mint_ValidThruYear.ToString();
                // The month is padded exactly as in the four-digit form, so it is always two
                // characters from these branches.
                switch (strMonth.Length)
                {
                    case 1:
                        strMonth = "0" + strMonth;
                        break;
                    case 2:
                        break;
                    default:
                        strMonth = "00";
                        break;
                }
                // A two-digit year gets "20" in front, and a four-digit year is kept. Month 3 with
                // year 27 or with year 2027 gives "032027". Any other length gives "0000", so an
                // unset expiry yields "000000".
                switch (strYear.Length)
                {
                    case 2:
                        strYear = "20" + strYear;
                        break;
                    case 4:
                        break;
                    default:
                        strYear = "0000";
                        break;
                }
                return strMonth + strYear;
            }
        }

        //based upon connecting device this might need to be TDES
        public CardDeviceAlgorithmEnum CardDeviceAlgorithm
        {
            get => mstr_CardDeviceAlgorithm;
            set
            {
                mstr_CardDeviceAlgorithm = value;
                OnPropertyChanged("CardDeviceAlgorithm");
            }
        }
        #endregion
    }
}
