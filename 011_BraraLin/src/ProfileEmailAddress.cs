/*
 * Holds one email address for a profile with its type and a nullable primary flag.
 */
namespace BraraLin
{
    using System;
    
    public partial class ProfileEmailAddress : EntityBase
    {
        public int ProfileEmailAddressID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string EmailAddress { get; set; }
        public Nullable<int> EmailAddressTypeID { get; set; }
        /// <summary>
        /// Nothing in this class limits IsPrimary to one address per profile.
        /// </summary>
        public Nullable<bool> IsPrimary { get; set; }
    
        public virtual EmailAddressType EmailAddressType { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
