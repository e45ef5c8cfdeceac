/*
 * Holds the same kind of data as ProfileType under different property names. It links to
 * AssociationVertical rather than AssociationVerticalType and also keeps its Profiles.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class ProfileType1 : EntityBase
    {
        public ProfileType1()
        {
            // Profiles starts as an empty set on construction.
            this.Profiles = new HashSet<Profile>();
        }
    
        public int ProfileTypeId { get; set; }
        public string ProfileType { get; set; }
        public string ProfileTypeDescription { get; set; }
        public Nullable<bool> IsLocked { get; set; }
        public Nullable<int> AssociationVerticalId { get; set; }
    
        public virtual AssociationVertical AssociationVertical { get; set; }
        public virtual ICollection<Profile> Profiles { get; set; }
    }
}
