/*
 * Describes a sponsor shown for an event, with text, logo, website and name. It can be linked to a
 * profile, a sign-up and a price, each through a nullable key and a matching reference.
 */
namespace BraraLin
{
    using System;
    
    public class EventSponsor : EntityBase
    {
        /// <summary>
        /// The key keeps the spelling SponserID, while the other members use "Sponsor".
        /// </summary>
        public int SponserID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public Nullable<int> EventID { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string SponsorMessage { get; set; }
        public string SponsorLogoURL { get; set; }
        public string SponsorWebsite { get; set; }
        public string SponsorName { get; set; }
        /// <summary>
        /// Sort is a string, so an ordinal ordering on it puts "10" before "9".
        /// </summary>
        public string Sort { get; set; }
        public Nullable<int> EventSignUpId { get; set; }
        public Nullable<int> EventPriceId { get; set; }
        public Nullable<bool> DoNotDisplay { get; set; }
    
        public virtual EventList EventList { get; set; }
        public virtual EventPrice EventPrice { get; set; }
        public virtual EventSignUp EventSignUp { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
