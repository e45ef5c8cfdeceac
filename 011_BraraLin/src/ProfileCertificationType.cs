/*
 * Links a profile to a certification type id and stores the certification number; only the Profile
 * has a navigation reference.
 */
namespace BraraLin
{
    using System;
    
    public partial class ProfileCertificationType : EntityBase
    {
        public int ProfileCertificationTypeID { get; set; }
        public Nullable<int> CertificationTypeID { get; set; }
        public Nullable<int> ProfileId { get; set; }
        public string CertificationNumber { get; set; }
    
        public virtual Profile Profile { get; set; }
    }
}
