/*
 * Holds one event sign-up record as a bindable object: the registrant's name, contact and address
 * details, attendee count, price and payment details, card fields and a survey response key. Each
 * setter stores its value in a private field and then reports the change by name through the base
 * class's OnPropertyChanged, except ProfileMember, which only stores. Some setters also report
 * derived properties so listeners re-read them: FName, LName and OrgName report FullName,
 * ProfileID reports NeedsProfileID, and PaymentTypeID reports PaymentTypeName and
 * NeedsPaymentTypeID. The read-only properties at the end compute their answers from the stored
 * fields on every read and cache nothing.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Stored properties carry WC_DataStructure(true). ProfileReportName, ProfileMember,
    /// PaymentTypeID, PaymentTypeName, ZeroProfileIDOK and the computed properties do not, so code
    /// that selects members by that attribute sees only the first group.
    /// </summary>
    public class WC_EventSignUpsHT : WC_DataStructureBase
    {

        /// <summary>
        /// Integer keys start at 0 until assigned. For ProfileID, NeedsProfileID treats any value
        /// of 0 or below as missing.
        /// </summary>
        private int mint_EventSignUpID = 0;
        private int mint_EventID = 0;
        private int mint_ProfileID = 0;
        /// <summary>
        /// String fields start as empty strings rather than null, so FullName never concatenates a
        /// null. HasOnlinePayment and NeedsPaymentTypeID also start out reporting no card.
        /// </summary>
        private String mstr_FName = "";
        private String mstr_LName = "";
        private String mstr_Phone = "";
        private String mstr_Ext = "";
        private String mstr_Email = "";
        private String mstr_Address1 = "";
        private String mstr_Address2 = "";
        private String mstr_City = "";
        private String mstr_State = "";
        private String mstr_Zip = "";
        private String mstr_ZipExt = "";
        private String mstr_Comments = "";
        /// <summary>
        /// DateTime.Today gives the local date at midnight, taken when the instance is constructed.
        /// No setter here updates either date automatically.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private String mstr_Prefix = "";
        private String mstr_Suffix = "";
        /// <summary>
        /// Attendees is an Int32 count, while Quantity and Amount are Double. Nothing in this class
        /// relates them to each other or to EventPriceID.
        /// </summary>
        private Int32 mint_Attendees = 0;
        private Boolean mbol_Paid = false;
        private Int32 mint_EventPriceID = 0;
        private Double mdbl_Amount = 0.0;
        private Double mdbl_Quantity = 0.0;
        private Boolean mbol_OrgInd = false;
        private String mstr_OrgName = "";
        private String mstr_PaymentType = "";
        /// <summary>
        /// Card fields are plain strings and integers held as set. Only CC_CardNumber feeds the
        /// computed properties.
        /// </summary>
        private String mstr_CC_NameOnCard = "";
        private String mstr_CC_BillingAddress = "";
        private String mstr_CC_City = "";
        private String mstr_CC_State = "";
        private String mstr_CC_Zip = "";
        private String mstr_CC_CardNumber = "";
        private String mstr_CC_SecurityCode = "";
        private Int32 mint_CC_MonthExpire = 0;
        private Int32 mint_CC_YearExpire = 0;
        private String mstr_CC_TypeOfCard = "";
        private Int32 mint_SurveyResponseID = 0;

        /// <summary>
        /// The remaining fields back properties that have no WC_DataStructure attribute.
        /// </summary>
        private String mstr_ProfileReportName = "";
        private Int32 mint_PaymentTypeID = 0;
        private String mstr_PaymentTypeName = "";
        /// <summary>
        /// ZeroProfileIDOK is only stored and reported here; NeedsProfileID does not read it.
        /// </summary>
        private Boolean mbol_ZeroProfileIDOK = false;
        private Boolean mbol_ProfileMember = false;

        // * * * 
        // Object Properties
        // * * * 

        [WC_DataStructure(true)]
        public Int32 EventSignUpID
        {
            get { return mint_EventSignUpID; }
            set
            {
                mint_EventSignUpID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EventSignUpID"));
            }
        }

        [WC_DataStructure(true)]
        public Int32 EventID
        {
            get { return mint_EventID; }
            set
            {
                mint_EventID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EventID"));
            }
        }

        [WC_DataStructure(true)]
        public Int32 ProfileID
        {
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
                // NeedsProfileID is computed from this value, so it is reported too. Without this
                // line, bound views would keep showing the old NeedsProfileID result.
                OnPropertyChanged(new PropertyChangedEventArgs("NeedsProfileID"));
            }
        }

        [WC_DataStructure(true)]
        public String FName
        {
            get { return mstr_FName; }
            set
            {
                mstr_FName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("FName"));
                // FullName is built from FName and LName when OrgInd is false, so it is reported
                // as changed as well.
                OnPropertyChanged(new PropertyChangedEventArgs("FullName"));
            }
        }

        [WC_DataStructure(true)]
        public String LName
        {
            get { return mstr_LName; }
            set
            {
                mstr_LName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LName"));
                OnPropertyChanged(new PropertyChangedEventArgs("FullName"));
            }
        }

        [WC_DataStructure(true)]
        public String Phone
        {
            get { return mstr_Phone; }
            set
            {
                mstr_Phone = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Phone"));
            }
        }

        [WC_DataStructure(true)]
        public String Ext
        {
            get { return mstr_Ext; }
            set
            {
                mstr_Ext = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Ext"));
            }
        }

        [WC_DataStructure(true)]
        public String Email
        {
            get { return mstr_Email; }
            set
            {
                mstr_Email = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Email"));
            }
        }

        [WC_DataStructure(true)]
        public String Address1
        {
            get { return mstr_Address1; }
            set
            {
                mstr_Address1 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Address1"));
            }
        }

        [WC_DataStructure(true)]
        public String Address2
        {
            get { return mstr_Address2; }
            set
            {
                mstr_Address2 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Address2"));
            }
        }

        [WC_DataStructure(true)]
        public String City
        {
            get { return mstr_City; }
            set
            {
                mstr_City = value;
                OnPropertyChanged(new PropertyChangedEventArgs("City"));
            }
        }

        [WC_DataStructure(true)]
        public String State
        {
            get { return mstr_State; }
            set
            {
                mstr_State = value;
                OnPropertyChanged(new PropertyChangedEventArgs("State"));
            }
        }

        [WC_DataStructure(true)]
        public String Zip
        {
            get { return mstr_Zip; }
            set
            {
                mstr_Zip = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Zip"));
            }
        }

        [WC_DataStructure(true)]
        public String ZipExt
        {
            get { return mstr_ZipExt; }
            set
            {
                mstr_ZipExt = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ZipExt"));
            }
        }

        [WC_DataStructure(true)]
        public String Comments
        {
            get { return mstr_Comments; }
            set
            {
                mstr_Comments = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Comments"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
            }
        }

        [WC_DataStructure(true)]
        public String Prefix
        {
            get { return mstr_Prefix; }
            set
            {
                mstr_Prefix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Prefix"));
            }
        }

        [WC_DataStructure(true)]
        public String Suffix
        {
            get { return mstr_Suffix; }
            set
            {
                mstr_Suffix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Suffix"));
            }
        }

        [WC_DataStructure(true)]
        public Int32 Attendees
        {
            get { return mint_Attendees; }
            set
            {
                mint_Attendees = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Attendees"));
            }
        }

        [WC_DataStructure(true)]
        public Boolean Paid
        {
            get { return mbol_Paid; }
            set
            {
                mbol_Paid = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Paid"));
            }
        }

        [WC_DataStructure(true)]
        public Int32 EventPriceID
        {
            get { return mint_EventPriceID; }
            set
            {
                mint_EventPriceID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EventPriceID"));
            }
        }

        [WC_DataStructure(true)]
        public Double Amount
        {
            get { return mdbl_Amount; }
            set
            {
                mdbl_Amount = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Amount"));
            }
        }

        [WC_DataStructure(true)]
        public Double Quantity
        {
            get { return mdbl_Quantity; }
            set
            {
                mdbl_Quantity = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Quantity"));
            }
        }

        [WC_DataStructure(true)]
        public Boolean OrgInd
        {
            get { return mbol_OrgInd; }
            set
            {
                // Changing OrgInd switches which branch FullName takes.
                mbol_OrgInd = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OrgInd"));
            }
        }

        [WC_DataStructure(true)]
        public String OrgName
        {
            get { return mstr_OrgName; }
            set
            {
                mstr_OrgName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OrgName"));
                // FullName returns OrgName when OrgInd is true, so this setter reports FullName as
                // well.
                OnPropertyChanged(new PropertyChangedEventArgs("FullName"));
            }
        }

        [WC_DataStructure(true)]
        public String PaymentType
        {
            get { return mstr_PaymentType; }
            set
            {
                mstr_PaymentType = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PaymentType"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_NameOnCard
        {
            get { return mstr_CC_NameOnCard; }
            set
            {
                mstr_CC_NameOnCard = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_NameOnCard"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_BillingAddress
        {
            get { return mstr_CC_BillingAddress; }
            set
            {
                mstr_CC_BillingAddress = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingAddress"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_City
        {
            get { return mstr_CC_City; }
            set
            {
                mstr_CC_City = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_City"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_State
        {
            get { return mstr_CC_State; }
            set
            {
                mstr_CC_State = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_State"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_Zip
        {
            get { return mstr_CC_Zip; }
            set
            {
                mstr_CC_Zip = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_Zip"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_CardNumber
        {
            get { return mstr_CC_CardNumber; }
            set
            {
                // The stored number decides HasOnlinePayment. Together with PaymentTypeID, it also
                // decides NeedsPaymentTypeID.
                mstr_CC_CardNumber = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_CardNumber"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_SecurityCode
        {
            get { return mstr_CC_SecurityCode; }
            set
            {
                mstr_CC_SecurityCode = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_SecurityCode"));
            }
        }

        [WC_DataStructure(true)]
        public Int32 CC_MonthExpire
        {
            get { return mint_CC_MonthExpire; }
            set
            {
                mint_CC_MonthExpire = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_MonthExpire"));
            }
        }

        [WC_DataStructure(true)]
        public Int32 CC_YearExpire
        {
            get { return mint_CC_YearExpire; }
            set
            {
                mint_CC_YearExpire = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_YearExpire"));
            }
        }

        [WC_DataStructure(true)]
        public String CC_TypeOfCard
        {
            get { return mstr_CC_TypeOfCard; }
            set
            {
                mstr_CC_TypeOfCard = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_TypeOfCard"));
            }
        }

        [WC_DataStructure(true)]
        public Int32 SurveyResponseID
        {
            get { return mint_SurveyResponseID; }
            set
            {
                mint_SurveyResponseID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SurveyResponseID"));
            }
        }


        public String ProfileReportName
        {
            get { return mstr_ProfileReportName; }
            set
            {
                mstr_ProfileReportName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileReportName"));
            }
        }

        public Boolean ProfileMember
        {
            get { return mbol_ProfileMember; }
            // This setter stores the flag without calling OnPropertyChanged, so listeners are not
            // told when it changes.
            set { mbol_ProfileMember = value; }
        }

        public Int32 PaymentTypeID
        {
            get { return mint_PaymentTypeID; }
            set
            {
                // Besides its own name, the setter reports PaymentTypeName and NeedsPaymentTypeID.
                // PaymentTypeName keeps its own field and is only announced here, not rewritten.
                mint_PaymentTypeID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PaymentTypeID"));
                OnPropertyChanged(new PropertyChangedEventArgs("PaymentTypeName"));
                OnPropertyChanged(new PropertyChangedEventArgs("NeedsPaymentTypeID"));
            }
        }

        public String PaymentTypeName
        {
            get { return mstr_PaymentTypeName; }
            set
            {
                mstr_PaymentTypeName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PaymentTypeName"));
            }
        }

        public Boolean ZeroProfileIDOK
        {
            get { return mbol_ZeroProfileIDOK; }
            set
            {
                mbol_ZeroProfileIDOK = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ZeroProfileIDOK"));
            }
        }


        // * * * 
        // Other Properties
        // * * * 

        public Boolean NeedsPaymentTypeID
        {
            get
            {
                // True only when a card number is present (not null and not empty) and
                // PaymentTypeID is still 0. The single & evaluates both sides, which has no side
                // effect here. Example: CC_CardNumber "1234" with PaymentTypeID 0 gives true. The
                // same card with PaymentTypeID 3 gives false, and an empty card number gives false
                // for any PaymentTypeID.
                if (!String.IsNullOrEmpty(CC_CardNumber)
                    & PaymentTypeID == 0)
                {
                    return true;
                }
                else
                {
                    return false;
                }

            }
        }

        public String FullName
        {
            get
            {
                // Organisation sign-ups show OrgName alone, even when it is empty.
                if (OrgInd)
                {
                    return OrgName;
                }
                else
                {
                    // First and last names are joined with one space: "Ann" and "Lee" give "Ann
                    // Lee". Two empty names give a single space, never an empty string.
                    return FName + " " + LName;
                }
            }
        }

        public Boolean NeedsProfileID
        {
            get
            {
                // Any ProfileID of 0 or less counts as needing a profile: 0 and -1 give true, and
                // 17 gives false.
                if (ProfileID > 0)
                {
                    return false;
                }
                else
                {
                    return true;
                }

            }
        }

        public Boolean HasOnlinePayment
        {
            get
            {
                // This is a presence test only. The card number is not trimmed, so a value of one
                // space counts as an online payment.
                if (!String.IsNullOrEmpty(CC_CardNumber))
                {
                    return true;
                }
                else
                {
                    return false;
                }

            }
        }

    }
}
