/*
 * Links one social media account, with its URL, key and images, to an event, a listing or a
 * profile and to its type, and records who created and last changed it.
 */
namespace BraraLin
{
    using System;
    
    public class SocialMedia : EntityBase
    {
        public int SocialMediaID { get; set; }
        public Nullable<int> SocialMediaTypeID { get; set; }
        /// <summary>
        /// ProfileID and SocialMediaTypeID are nullable, while ListingID, AffID and EventID are
        /// plain ints and so always hold a number, zero by default.
        /// </summary>
        public Nullable<int> ProfileID { get; set; }
        public int ListingID { get; set; }
        public int AffID { get; set; }
        public int EventID { get; set; }
        public string URL { get; set; }
        public string ApiKey { get; set; }
        public string AccountID { get; set; }
        public string UserImage1 { get; set; }
        public string UserImage2 { get; set; }
        public System.DateTime DateCreated { get; set; }
        public System.DateTime DateUpdated { get; set; }
        public string AddedBy { get; set; }
        public string UpdatedBy { get; set; }
        public bool Active { get; set; }
    
        public virtual EventList EventList { get; set; }
        public virtual Listing Listing { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual SocialMediaType SocialMediaType { get; set; }
    }
}
