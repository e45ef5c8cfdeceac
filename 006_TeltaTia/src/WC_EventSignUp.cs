using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary> Represents a WC_EventSignUp object </summary>
    public class WC_EventSignUp : WC_DataStructureBase
    {
        #region Public Properties

        /// <summary> Stores the value in mint_EventSignUpID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int EventSignUpID
        {
            #region Getter/Setter
            // Every setter below stores the value first and then raises PropertyChanged under the
            // property's own name. A listener therefore reads the new value, and the name string
            // has to match the property exactly.
            get { return mint_EventSignUpID; }
            set
            {
                mint_EventSignUpID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EventSignUpID"));
            }
            #endregion
        }//End of Public Property EventSignUpID

        /// <summary> Stores the value in mint_EventID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int EventID
        {
            #region Getter/Setter
            get { return mint_EventID; }
            set
            {
                mint_EventID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EventID"));
            }
            #endregion
        }//End of Public Property EventID

        /// <summary> Stores the value in mint_ProfileID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int ProfileID
        {
            #region Getter/Setter
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
            }
            #endregion
        }//End of Public Property ProfileID

        /// <summary> Stores the value in mstr_FName of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string FName
        {
            #region Getter/Setter
            get { return mstr_FName; }
            set
            {
                mstr_FName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("FName"));
            }
            #endregion
        }//End of Public Property FName

        /// <summary> Stores the value in mstr_LName of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string LName
        {
            #region Getter/Setter
            get { return mstr_LName; }
            set
            {
                mstr_LName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LName"));
            }
            #endregion
        }//End of Public Property LName

        /// <summary> Stores the value in mstr_Phone of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Phone
        {
            #region Getter/Setter
            get { return mstr_Phone; }
            set
            {
                mstr_Phone = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Phone"));
            }
            #endregion
        }//End of Public Property Phone

        /// <summary> Stores the value in mstr_Ext of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Ext
        {
            #region Getter/Setter
            get { return mstr_Ext; }
            set
            {
                mstr_Ext = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Ext"));
            }
            #endregion
        }//End of Public Property Ext

        /// <summary> Stores the value in mstr_Email of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Email
        {
            #region Getter/Setter
            get { return mstr_Email; }
            set
            {
                mstr_Email = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Email"));
            }
            #endregion
        }//End of Public Property Email

        /// <summary> Stores the value in mstr_Address1 of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Address1
        {
            #region Getter/Setter
            get { return mstr_Address1; }
            set
            {
                mstr_Address1 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Address1"));
            }
            #endregion
        }//End of Public Property Address1

        /// <summary> Stores the value in mstr_Address2 of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Address2
        {
            #region Getter/Setter
            get { return mstr_Address2; }
            set
            {
                mstr_Address2 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Address2"));
            }
            #endregion
        }//End of Public Property Address2

        /// <summary> Stores the value in mstr_City of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string City
        {
            #region Getter/Setter
            get { return mstr_City; }
            set
            {
                mstr_City = value;
                OnPropertyChanged(new PropertyChangedEventArgs("City"));
            }
            #endregion
        }//End of Public Property City

        /// <summary> Stores the value in mstr_State of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string State
        {
            #region Getter/Setter
            get { return mstr_State; }
            set
            {
                mstr_State = value;
                OnPropertyChanged(new PropertyChangedEventArgs("State"));
            }
            #endregion
        }//End of Public Property State

        /// <summary> Stores the value in mstr_Zip of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Zip
        {
            #region Getter/Setter
            get { return mstr_Zip; }
            set
            {
                mstr_Zip = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Zip"));
            }
            #endregion
        }//End of Public Property Zip

        /// <summary> Stores the value in mstr_ZipExt of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string ZipExt
        {
            #region Getter/Setter
            get { return mstr_ZipExt; }
            set
            {
                mstr_ZipExt = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ZipExt"));
            }
            #endregion
        }//End of Public Property ZipExt

        /// <summary> Stores the value in mstr_Comments of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Comments
        {
            #region Getter/Setter
            get { return mstr_Comments; }
            set
            {
                mstr_Comments = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Comments"));
            }
            #endregion
        }//End of Public Property Comments

        /// <summary> Stores the value in mdte_DateCreated of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            #region Getter/Setter
            // DateCreated, DateChanged and SignUpDate start as DateTime.Today when the object is
            // built, so they hold a date with midnight as the time, not the real creation time,
            // until they are set.
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
            }
            #endregion
        }//End of Public Property DateCreated

        /// <summary> Stores the value in mdte_DateChanged of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            #region Getter/Setter
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
            }
            #endregion
        }//End of Public Property DateChanged

        /// <summary> Stores the value in mstr_ReminderType of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string ReminderType
        {
            #region Getter/Setter
            get { return mstr_ReminderType; }
            set
            {
                mstr_ReminderType = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReminderType"));
            }
            #endregion
        }//End of Public Property ReminderType

        /// <summary> Stores the value in mstr_Prefix of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Prefix
        {
            #region Getter/Setter
            get { return mstr_Prefix; }
            set
            {
                mstr_Prefix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Prefix"));
            }
            #endregion
        }//End of Public Property Prefix

        /// <summary> Stores the value in mstr_Suffix of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Suffix
        {
            #region Getter/Setter
            get { return mstr_Suffix; }
            set
            {
                mstr_Suffix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Suffix"));
            }
            #endregion
        }//End of Public Property Suffix

        /// <summary> Stores the value in mint_Attendees of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int Attendees
        {
            #region Getter/Setter
            get { return mint_Attendees; }
            set
            {
                mint_Attendees = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Attendees"));
            }
            #endregion
        }//End of Public Property Attendees

        /// <summary> Stores the value in mint_OrgProfileID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int OrgProfileID
        {
            #region Getter/Setter
            get { return mint_OrgProfileID; }
            set
            {
                mint_OrgProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OrgProfileID"));
            }
            #endregion
        }//End of Public Property OrgProfileID

        /// <summary> Stores the value in mbol_Paid of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public bool Paid
        {
            #region Getter/Setter
            get { return mbol_Paid; }
            set
            {
                mbol_Paid = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Paid"));
            }
            #endregion
        }//End of Public Property Paid

        /// <summary> Stores the value in mbol_Attended of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public bool Attended
        {
            #region Getter/Setter
            get { return mbol_Attended; }
            set
            {
                mbol_Attended = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Attended"));
            }
            #endregion
        }//End of Public Property Attended

        /// <summary> Stores the value in mbol_Comp of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public bool Comp
        {
            #region Getter/Setter
            get { return mbol_Comp; }
            set
            {
                mbol_Comp = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Comp"));
            }
            #endregion
        }//End of Public Property Comp

        /// <summary> Stores the value in mbol_DoNotInvoice of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public bool DoNotInvoice
        {
            #region Getter/Setter
            get { return mbol_DoNotInvoice; }
            set
            {
                mbol_DoNotInvoice = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DoNotInvoice"));
            }
            #endregion
        }//End of Public Property DoNotInvoice

        /// <summary> Stores the value in mint_EventPriceID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int EventPriceID
        {
            #region Getter/Setter
            get { return mint_EventPriceID; }
            set
            {
                mint_EventPriceID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EventPriceID"));
            }
            #endregion
        }//End of Public Property EventPriceID

        /// <summary> Stores the value in mdbl_Amount of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public double Amount
        {
            #region Getter/Setter
            // Amount is kept as a double, so currency sums are binary floating point and may not
            // come out to exact cents.
            get { return mdbl_Amount; }
            set
            {
                mdbl_Amount = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Amount"));
            }
            #endregion
        }//End of Public Property Amount

        /// <summary> Stores the value in mdbl_Quantity of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public double Quantity
        {
            #region Getter/Setter
            // Quantity is a double, unlike Attendees, which is an int; nothing in this class links
            // the two.
            get { return mdbl_Quantity; }
            set
            {
                mdbl_Quantity = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Quantity"));
            }
            #endregion
        }//End of Public Property Quantity

        /// <summary> Stores the value in mbol_OrgInd of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public bool OrgInd
        {
            #region Getter/Setter
            get { return mbol_OrgInd; }
            set
            {
                mbol_OrgInd = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OrgInd"));
            }
            #endregion
        }//End of Public Property OrgInd

        /// <summary> Stores the value in mstr_OrgName of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string OrgName
        {
            #region Getter/Setter
            get { return mstr_OrgName; }
            set
            {
                mstr_OrgName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OrgName"));
            }
            #endregion
        }//End of Public Property OrgName

        /// <summary> Stores the value in mstr_Title of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string Title
        {
            #region Getter/Setter
            get { return mstr_Title; }
            set
            {
                mstr_Title = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Title"));
            }
            #endregion
        }//End of Public Property Title

        /// <summary> Stores the value in mstr_CC_NameOnCard of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_NameOnCard
        {
            #region Getter/Setter
            get { return mstr_CC_NameOnCard; }
            set
            {
                mstr_CC_NameOnCard = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_NameOnCard"));
            }
            #endregion
        }//End of Public Property CC_NameOnCard

        /// <summary> Stores the value in mstr_CC_BillingAddress of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_BillingAddress
        {
            #region Getter/Setter
            get { return mstr_CC_BillingAddress; }
            set
            {
                mstr_CC_BillingAddress = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingAddress"));
            }
            #endregion
        }//End of Public Property CC_BillingAddress

        /// <summary> Stores the value in mstr_CC_City of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_City
        {
            #region Getter/Setter
            get { return mstr_CC_City; }
            set
            {
                mstr_CC_City = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_City"));
            }
            #endregion
        }//End of Public Property CC_City

        /// <summary> Stores the value in mstr_CC_State of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_State
        {
            #region Getter/Setter
            get { return mstr_CC_State; }
            set
            {
                mstr_CC_State = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_State"));
            }
            #endregion
        }//End of Public Property CC_State

        /// <summary> Stores the value in mstr_CC_Zip of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_Zip
        {
            #region Getter/Setter
            get { return mstr_CC_Zip; }
            set
            {
                mstr_CC_Zip = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_Zip"));
            }
            #endregion
        }//End of Public Property CC_Zip

        /// <summary> Stores the value in mstr_CC_CardNumber of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_CardNumber
        {
            #region Getter/Setter
            get { return mstr_CC_CardNumber; }
            set
            {
                mstr_CC_CardNumber = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_CardNumber"));
            }
            #endregion
        }//End of Public Property CC_CardNumber

        /// <summary> Stores the value in mstr_CC_SecurityCode of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_SecurityCode
        {
            #region Getter/Setter
            get { return mstr_CC_SecurityCode; }
            set
            {
                mstr_CC_SecurityCode = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_SecurityCode"));
            }
            #endregion
        }//End of Public Property CC_SecurityCode

        /// <summary> Stores the value in mint_CC_MonthExpire of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int CC_MonthExpire
        {
            #region Getter/Setter
            // The expiry month and year are plain ints with no range check; 0 is the default when
            // no card is given.
            get { return mint_CC_MonthExpire; }
            set
            {
                mint_CC_MonthExpire = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_MonthExpire"));
            }
            #endregion
        }//End of Public Property CC_MonthExpire

        /// <summary> Stores the value in mint_CC_YearExpire of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int CC_YearExpire
        {
            #region Getter/Setter
            get { return mint_CC_YearExpire; }
            set
            {
                mint_CC_YearExpire = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_YearExpire"));
            }
            #endregion
        }//End of Public Property CC_YearExpire

        /// <summary> Stores the value in mstr_CC_TypeOfCard of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CC_TypeOfCard
        {
            #region Getter/Setter
            get { return mstr_CC_TypeOfCard; }
            set
            {
                mstr_CC_TypeOfCard = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CC_TypeOfCard"));
            }
            #endregion
        }//End of Public Property CC_TypeOfCard

        /// <summary> Stores the value in mint_PaymentOption of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int PaymentOption
        {
            #region Getter/Setter
            // The stored int is not checked against EventSignUpPaymentMethodEnum, so any number
            // can be assigned here.
            get { return mint_PaymentOption; }
            set
            {
                mint_PaymentOption = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PaymentOption"));
            }
            #endregion
        }//End of Public Property PaymentOption

        /// <summary>
        /// Read-only label for PaymentOption; it is computed on every read, and anything assigned
        /// to it is dropped by the empty setter.
        /// </summary>
        public string PaymentOptionAsString
        {
            #region Getter/Setter
            get 
            {
                // PaymentOption is a plain int, so the cases are matched against
                // EventSignUpPaymentMethodEnum cast to int. A value of 3 gives "Credit Card".
                switch (PaymentOption)
                {
                    case (int)EventSignUpPaymentMethodEnum.Bill_Me_Later:
                        return "Bill Later";
                    case (int)EventSignUpPaymentMethodEnum.Pay_At_Door:
                        return "Pay At Door";
                    case (int)EventSignUpPaymentMethodEnum.Pay_With_Credit_Card:
                        return "Credit Card";
                    case (int)EventSignUpPaymentMethodEnum.Pay_With_Purchase_Order:
                        return "Purchase Order";
                    // Undefined (0), the default for a new record, and any number outside 1 to 4
                    // all fall here and give an empty string rather than an exception.
                    default:
                        return "";
                }
            }
            // The empty setter keeps the property writable for serializers and bindings that
            // expect a setter, without letting the stored PaymentOption change.
            set { }
            #endregion
        }

        /// <summary>
        /// The values 0 to 4 here are the ones PaymentOptionAsString maps, so a new member needs
        /// its own case there or it will show as an empty label.
        /// </summary>
        public enum EventSignUpPaymentMethodEnum
        {
            Undefined = 0,
            Bill_Me_Later = 1,
            Pay_At_Door = 2,
            Pay_With_Credit_Card = 3,
            Pay_With_Purchase_Order = 4
        }
        /// <summary> Stores the value in mint_PaymentTypeID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int PaymentTypeID
        {
            #region Getter/Setter
            get { return mint_PaymentTypeID; }
            set
            {
                mint_PaymentTypeID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PaymentTypeID"));
            }
            #endregion
        }//End of Public Property PaymentTypeID

        /// <summary> Stores the value in mstr_CheckNum of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string CheckNum
        {
            #region Getter/Setter
            get { return mstr_CheckNum; }
            set
            {
                mstr_CheckNum = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CheckNum"));
            }
            #endregion
        }//End of Public Property CheckNum

        /// <summary> Stores the value in mstr_RefNo of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public string RefNo
        {
            #region Getter/Setter
            get { return mstr_RefNo; }
            set
            {
                mstr_RefNo = value;
                OnPropertyChanged(new PropertyChangedEventArgs("RefNo"));
            }
            #endregion
        }//End of Public Property RefNo

        /// <summary> Stores the value in mdte_SignUpDate of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public DateTime SignUpDate
        {
            #region Getter/Setter
            get { return mdte_SignUpDate; }
            set
            {
                mdte_SignUpDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SignUpDate"));
            }
            #endregion
        }//End of Public Property SignUpDate

        /// <summary> Stores the value in mint_SurveyResponseID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int SurveyResponseID
        {
            #region Getter/Setter
            get { return mint_SurveyResponseID; }
            set
            {
                mint_SurveyResponseID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SurveyResponseID"));
            }
            #endregion
        }//End of Public Property SurveyResponseID

        /// <summary> Stores the value in mint_CommunicateWithProfileID of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public int CommunicateWithProfileID
        {
            #region Getter/Setter
            get { return mint_CommunicateWithProfileID; }
            set
            {
                mint_CommunicateWithProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CommunicateWithProfileID"));
            }
            #endregion
        }//End of Public Property CommunicateWithProfileID

        /// <summary> Stores the value in mbol_Reviewed of WC_EventSignUp </summary>
        [WC_DataStructure(true)]
        public bool Reviewed
        {
            #region Getter/Setter
            get { return mbol_Reviewed; }
            set
            {
                mbol_Reviewed = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Reviewed"));
            }
            #endregion
        }//End of Public Property Reviewed

        /// <summary> Stores the value in mobj_Event of WC_EventSignUp </summary>
        public WC_Event Event
        {
            #region Getter/Setter
            // Event, unlike the ID properties, raises no change event. It starts as a new
            // WC_Event, so it is not null until something assigns null to it.
            get { return mobj_Event; }
            set { mobj_Event = value; }
            #endregion
        }//End of Public Property Event

        /// <summary> Stores the value in mobj_EventPrice of WC_EventSignUp </summary>
        public WC_EventPrice EventPrice
        {
            #region Getter/Setter
            // EventPrice raises no change event either. It starts as a new WC_EventPrice rather
            // than null.
            get { return mobj_EventPrice; }
            set { mobj_EventPrice = value; }
            #endregion
        }//End of Public Property EventPrice

        /// <summary> Stores the value in mint_InvoiceNum of WC_EventSignUp </summary>
        public int InvoiceNum
        {
            #region Getter/Setter
            // InvoiceNum raises a change event but, unlike the fields around it, has no
            // WC_DataStructure attribute.
            get { return mint_InvoiceNum; }
            set
            {
                mint_InvoiceNum = value;
                OnPropertyChanged(new PropertyChangedEventArgs("InvoiceNum"));
            }
            #endregion
        }//End of Public Property InvoiceNum

        /// <summary>
        /// Only replacing the whole list raises change events. Adding or removing items in the
        /// existing list notifies nobody, and HasAttendeesForSignUp will not be re-announced.
        /// </summary>
        public List<WC_EventAttendee> AttendeesForSignUp
        {
            #region Getter/Setter

            get 
            {
                return mlst_AttendeesForSignUp;
            }
            set 
            {
                mlst_AttendeesForSignUp = value;

                // The list is announced together with the two derived flags, because they are
                // computed from it and raise no events of their own.
                OnPropertyChanged("AttendeesForSignUp");
                OnPropertyChanged("HasAttendeesForSignUp");
                OnPropertyChanged("HasNoAttendeesForSignUp");
            }
            #endregion
        }

        /// <summary>
        /// This flag is true only for a non-null list with at least one item. Null and empty are
        /// both reported as false.
        /// </summary>
        public bool HasAttendeesForSignUp
        {
            #region Getter/Setter
            get 
            {
                // A null list is possible because the setter accepts null, so it is checked before
                // Count is read.
                if (AttendeesForSignUp != null)
                {
                    if (AttendeesForSignUp.Count > 0)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }

                }
                else
                {
                    return false;
                }
            }
            #endregion
        }

        /// <summary>
        /// This is the exact negation of HasAttendeesForSignUp, so a null list counts as having no
        /// attendees.
        /// </summary>
        public bool HasNoAttendeesForSignUp
        {
            #region Getter/Setter
            get 
            {
                return !(this.HasAttendeesForSignUp);
            }
            #endregion
        }

        /// <summary>
        /// The same rules apply as for AttendeesForSignUp: only assigning a new list raises events,
        /// and changes made inside the list are not announced.
        /// </summary>
        public List<WC_EventCustomRegFieldResponse> CustomRegFieldResponses
        {
            #region Getter/Setter

            get
            {
                return mlst_CustomRegFieldResponses;
            }
            set
            {
                mlst_CustomRegFieldResponses = value;

                // The derived flags are announced with the list because their values change
                // whenever the list is replaced.
                OnPropertyChanged("CustomRegFieldResponses");
                OnPropertyChanged("HasCustomRegFieldResponses");
                OnPropertyChanged("HasNoCustomRegFieldResponses");
            }
            #endregion
        }

        /// <summary>
        /// This flag is true only for a non-null list with at least one response. Null and empty
        /// both give false.
        /// </summary>
        public bool HasCustomRegFieldResponses
        {
            #region Getter/Setter
            get
            {
                // The setter accepts null, so the list is checked for null before its Count is
                // read.
                if (CustomRegFieldResponses != null)
                {
                    if (CustomRegFieldResponses.Count > 0)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }

                }
                else
                {
                    return false;
                }
            }
            #endregion
        }

        /// <summary>
        /// This is the negation of HasCustomRegFieldResponses, so a null list counts as having no
        /// responses.
        /// </summary>
        public bool HasNoCustomRegFieldResponses
        {
            #region Getter/Setter
            get
            {
                return !(this.HasCustomRegFieldResponses);
            }
            #endregion
        }

        
        /// <summary>
        /// Unlike the other stored fields, this setter raises no change event and has no
        /// WC_DataStructure attribute.
        /// </summary>
        public bool DoNotSendConfirmationEmail
        {
            #region Getter/Setter
            get
            {
                return mbol_DoNotSendConfirmationEmail;
            }
            set
            {
                mbol_DoNotSendConfirmationEmail = value;
            }
            #endregion
        }

        /// <summary>
        /// This enum is not read or stored by anything in this class.
        /// </summary>
        public enum SignUpFieldAssignedTo
        {
            None = 0,
            SignUp = 1,
            Attendee = 2,
            Both = 3
        }

        /// <summary>
        /// This is the name shown for the sign-up. When OrgName holds any non-blank text it wins;
        /// otherwise first and last name are joined with a space.
        /// </summary>
        public string DisplayName
        {
            #region Getter/Setter
            get
            {
                // OrgName.Trim() is called before the empty check, so an OrgName of null throws
                // here. The "" default only covers records that never had OrgName assigned.
                if (!string.IsNullOrEmpty(this.OrgName.Trim()))
                {
                    // The test is made on the trimmed text, but the untrimmed OrgName is returned,
                    // so "  Acme " displays with its spaces.
                    return this.OrgName;
                }
                else
                {
                    // Here OrgName is empty or whitespace. If both names are empty the result is a
                    // single space, and a null name part is joined as empty text.
                    return (this.FName + " " + this.LName);
                }
            }
            #endregion
        }

        /// <summary>
        /// These numbers overlap EventSignUpPaymentMethodEnum but do not match it. PaymentOption =
        /// 2 is Pay_At_Door in EventSignUpPaymentMethodEnum but PayLaterSendInvoice here, so the
        /// two enums cannot be converted into each other by their values.
        /// </summary>
        public enum PaymentOptions
        {
            PayAtDoor = 0,
            PayInAdvance = 1,
            PayLaterSendInvoice = 2
        }


        /// <summary> Stores the value in mint_EventSignUpID of WC_EventSignUp </summary>
        private int mint_EventSignUpID = 0;
        /// <summary> Stores the value in mint_EventID of WC_EventSignUp </summary>
        private int mint_EventID = 0;
        /// <summary> Stores the value in mint_ProfileID of WC_EventSignUp </summary>
        private int mint_ProfileID = 0;
        /// <summary> Stores the value in mstr_FName of WC_EventSignUp </summary>
        private string mstr_FName = "";
        /// <summary> Stores the value in mstr_LName of WC_EventSignUp </summary>
        private string mstr_LName = "";
        /// <summary> Stores the value in mstr_Phone of WC_EventSignUp </summary>
        private string mstr_Phone = "";
        /// <summary> Stores the value in mstr_Ext of WC_EventSignUp </summary>
        private string mstr_Ext = "";
        /// <summary> Stores the value in mstr_Email of WC_EventSignUp </summary>
        private string mstr_Email = "";
        /// <summary> Stores the value in mstr_Address1 of WC_EventSignUp </summary>
        private string mstr_Address1 = "";
        /// <summary> Stores the value in mstr_Address2 of WC_EventSignUp </summary>
        private string mstr_Address2 = "";
        /// <summary> Stores the value in mstr_City of WC_EventSignUp </summary>
        private string mstr_City = "";
        /// <summary> Stores the value in mstr_State of WC_EventSignUp </summary>
        private string mstr_State = "";
        /// <summary> Stores the value in mstr_Zip of WC_EventSignUp </summary>
        private string mstr_Zip = "";
        /// <summary> Stores the value in mstr_ZipExt of WC_EventSignUp </summary>
        private string mstr_ZipExt = "";
        /// <summary> Stores the value in mstr_Comments of WC_EventSignUp </summary>
        private string mstr_Comments = "";
        /// <summary> Stores the value in mdte_DateCreated of WC_EventSignUp </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        /// <summary> Stores the value in mdte_DateChanged of WC_EventSignUp </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        /// <summary> Stores the value in mstr_ReminderType of WC_EventSignUp </summary>
        private string mstr_ReminderType = "";
        /// <summary> Stores the value in mstr_Prefix of WC_EventSignUp </summary>
        private string mstr_Prefix = "";
        /// <summary> Stores the value in mstr_Suffix of WC_EventSignUp </summary>
        private string mstr_Suffix = "";
        /// <summary> Stores the value in mint_Attendees of WC_EventSignUp </summary>
        private int mint_Attendees = 0;
        /// <summary> Stores the value in mint_OrgProfileID of WC_EventSignUp </summary>
        private int mint_OrgProfileID = 0;
        /// <summary> Stores the value in mbol_Paid of WC_EventSignUp </summary>
        private bool mbol_Paid = false;
        /// <summary> Stores the value in mbol_Attended of WC_EventSignUp </summary>
        private bool mbol_Attended = false;
        /// <summary> Stores the value in mbol_Comp of WC_EventSignUp </summary>
        private bool mbol_Comp = false;
        /// <summary> Stores the value in mbol_DoNotInvoice of WC_EventSignUp </summary>
        private bool mbol_DoNotInvoice = false;
        /// <summary> Stores the value in mint_EventPriceID of WC_EventSignUp </summary>
        private int mint_EventPriceID = 0;
        /// <summary> Stores the value in mdbl_Amount of WC_EventSignUp </summary>
        private double mdbl_Amount = 0d;
        /// <summary> Stores the value in mdbl_Quantity of WC_EventSignUp </summary>
        private double mdbl_Quantity = 0d;
        /// <summary> Stores the value in mbol_OrgInd of WC_EventSignUp </summary>
        private bool mbol_OrgInd = false;
        /// <summary> Stores the value in mstr_OrgName of WC_EventSignUp </summary>
        private string mstr_OrgName = "";
        /// <summary> Stores the value in mstr_Title of WC_EventSignUp </summary>
        private string mstr_Title = "";
        /// <summary> Stores the value in mstr_CC_NameOnCard of WC_EventSignUp </summary>
        private string mstr_CC_NameOnCard = "";
        /// <summary> Stores the value in mstr_CC_BillingAddress of WC_EventSignUp </summary>
        private string mstr_CC_BillingAddress = "";
        /// <summary> Stores the value in mstr_CC_City of WC_EventSignUp </summary>
        private string mstr_CC_City = "";
        /// <summary> Stores the value in mstr_CC_State of WC_EventSignUp </summary>
        private string mstr_CC_State = "";
        /// <summary> Stores the value in mstr_CC_Zip of WC_EventSignUp </summary>
        private string mstr_CC_Zip = "";
        /// <summary> Stores the value in mstr_CC_CardNumber of WC_EventSignUp </summary>
        private string mstr_CC_CardNumber = "";
        /// <summary> Stores the value in mstr_CC_SecurityCode of WC_EventSignUp </summary>
        private string mstr_CC_SecurityCode = "";
        /// <summary> Stores the value in mint_CC_MonthExpire of WC_EventSignUp </summary>
        private int mint_CC_MonthExpire = 0;
        /// <summary> Stores the value in mint_CC_YearExpire of WC_EventSignUp </summary>
        private int mint_CC_YearExpire = 0;
        /// <summary> Stores the value in mstr_CC_TypeOfCard of WC_EventSignUp </summary>
        private string mstr_CC_TypeOfCard = "";
        /// <summary> Stores the value in mint_PaymentOption of WC_EventSignUp </summary>
        private int mint_PaymentOption = 0;
        /// <summary> Stores the value in mint_PaymentTypeID of WC_EventSignUp </summary>
        private int mint_PaymentTypeID = 0;
        /// <summary> Stores the value in mstr_CheckNum of WC_EventSignUp </summary>
        private string mstr_CheckNum = "";
        /// <summary> Stores the value in mstr_RefNo of WC_EventSignUp </summary>
        private string mstr_RefNo = "";
        /// <summary> Stores the value in mdte_SignUpDate of WC_EventSignUp </summary>
        private DateTime mdte_SignUpDate = DateTime.Today;
        /// <summary> Stores the value in mint_SurveyResponseID of WC_EventSignUp </summary>
        private int mint_SurveyResponseID = 0;
        /// <summary> Stores the value in mint_CommunicateWithProfileID of WC_EventSignUp </summary>
        private int mint_CommunicateWithProfileID = 0;
        /// <summary> Stores the value in mbol_Reviewed of WC_EventSignUp </summary>
        private bool mbol_Reviewed = false;
        /// <summary> Stores the value in mobj_Event of WC_EventSignUp </summary>
        private WC_Event mobj_Event = new WC_Event();
        /// <summary> Stores the value in mobj_EventPrice of WC_EventSignUp </summary>
        private WC_EventPrice mobj_EventPrice = new WC_EventPrice();
        /// <summary> Stores the value in mint_InvoiceNum of WC_EventSignUp </summary>
        private int mint_InvoiceNum = 0;
        /// <summary> Stores the value in mlst_AttendeesForSignUp of WC_EventSignUp </summary>
        private List<WC_EventAttendee> mlst_AttendeesForSignUp = new List<WC_EventAttendee>();
        /// <summary> Stores the value in mlst_CustomRegFieldResponses of WC_EventSignUp </summary>
        private List<WC_EventCustomRegFieldResponse> mlst_CustomRegFieldResponses = new List<WC_EventCustomRegFieldResponse>();
        /// <summary> Stores the value in mbol_DoNotSendConfirmationEmail of WC_EventSignUp </summary>
        private bool mbol_DoNotSendConfirmationEmail = false;
        #endregion Public Properties


        #region Constructor for Class WC_EventSignUp
        /// <summary> Constructor For Class </summary>
        public WC_EventSignUp()
            : base()
        {
        }//End of Constructor WC_EventSignUp
        #endregion Constructor for Class WC_EventSignUp
    }//End of Class WC_EventSignUp
}//End of Namespace TeltaTia
