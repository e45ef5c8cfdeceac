/*
 * Holds one registration for an event: the registrant's contact details, payment details and
 * flags, plus links to the price chosen and the profile. The constructor creates empty sets for
 * attendees, promo code uses, sponsors and invoice line items, so a new sign-up can collect them
 * at once. All other values stay at their defaults until a caller sets them.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class EventSignUp : EntityBase
    {
        /// <summary>
        /// Each collection starts as an empty HashSet, so Add works on a fresh instance without a
        /// null check.
        /// </summary>
        public EventSignUp()
        {
            this.EventAttendees = new HashSet<EventAttendee>();
            this.EventSignUpEventPricePromoCodes = new HashSet<EventSignUpEventPricePromoCode>();
            this.EventSponsors = new HashSet<EventSponsor>();
            this.InvoiceLineItems = new HashSet<InvoiceLineItem>();
        }
    
        public int EventSignUpID { get; set; }
        public Nullable<int> EventID { get; set; }
        /// <summary>
        /// ProfileID and the Profile reference are set independently, and OrgProfileID and
        /// CommunicateWithProfileID have no reference in this class.
        /// </summary>
        public Nullable<int> ProfileID { get; set; }
        public string FName { get; set; }
        public string LName { get; set; }
        public string Phone { get; set; }
        public string Ext { get; set; }
        public string Email { get; set; }
        public string Address1 { get; set; }
        public string Address2 { get; set; }
        public string City { get; set; }
        public string State { get; set; }
        public string Zip { get; set; }
        public string ZipExt { get; set; }
        public string Comments { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ReminderType { get; set; }
        public string Prefix { get; set; }
        public string Suffix { get; set; }
        /// <summary>
        /// Attendees is a stored count, kept apart from the EventAttendees collection, and nothing
        /// here keeps the two equal.
        /// </summary>
        public Nullable<int> Attendees { get; set; }
        public Nullable<int> OrgProfileID { get; set; }
        /// <summary>
        /// These flags are nullable, so each can be true, false or unset, and a test written as
        /// Paid == true treats unset as false.
        /// </summary>
        public Nullable<bool> Paid { get; set; }
        public Nullable<bool> Attended { get; set; }
        public Nullable<bool> Comp { get; set; }
        public Nullable<bool> DoNotInvoice { get; set; }
        /// <summary>
        /// Amount is not derived from EventPrice here. With Quantity 2 and a UnitPrice of 30.0,
        /// Amount still holds whatever a caller stored. Quantity is a double, so it can hold
        /// fractions.
        /// </summary>
        public Nullable<int> EventPriceID { get; set; }
        public Nullable<double> Amount { get; set; }
        public Nullable<double> Quantity { get; set; }
        public Nullable<bool> OrgInd { get; set; }
        public string OrgName { get; set; }
        public string Title { get; set; }
        public string CC_NameOnCard { get; set; }
        public string CC_BillingAddress { get; set; }
        public string CC_City { get; set; }
        public string CC_State { get; set; }
        public string CC_Zip { get; set; }
        public string CC_CardNumber { get; set; }
        public string CC_SecurityCode { get; set; }
        /// <summary>
        /// The expiry month and year are plain nullable ints, with no range check in this class.
        /// </summary>
        public Nullable<int> CC_MonthExpire { get; set; }
        public Nullable<int> CC_YearExpire { get; set; }
        public string CC_TypeOfCard { get; set; }
        /// <summary>
        /// PaymentOption is a bare int with no reference, while PaymentTypeID is paired with the
        /// PaymentType reference.
        /// </summary>
        public Nullable<int> PaymentOption { get; set; }
        public Nullable<int> PaymentTypeID { get; set; }
        public string CheckNum { get; set; }
        public string RefNo { get; set; }
        public Nullable<System.DateTime> SignUpDate { get; set; }
        public Nullable<int> SurveyResponseID { get; set; }
        public Nullable<int> CommunicateWithProfileID { get; set; }
        public Nullable<bool> Reviewed { get; set; }
        public Nullable<int> RegistrationHeaderId { get; set; }
    
        public virtual ICollection<EventAttendee> EventAttendees { get; set; }
        public virtual EventList EventList { get; set; }
        public virtual EventPrice EventPrice { get; set; }
        public virtual ICollection<EventSignUpEventPricePromoCode> EventSignUpEventPricePromoCodes { get; set; }
        /// <summary>
        /// These are two references to other EventSignUp instances, and no scalar property in this
        /// class is tied to either of them.
        /// </summary>
        public virtual EventSignUp EventSignUps1 { get; set; }
        public virtual EventSignUp EventSignUp1 { get; set; }
        public virtual PaymentType PaymentType { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual ICollection<EventSponsor> EventSponsors { get; set; }
        public virtual ICollection<InvoiceLineItem> InvoiceLineItems { get; set; }
    }
}
