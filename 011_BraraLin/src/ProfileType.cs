/*
 * Describes a profile type by name and description, with an optional lock flag and an optional
 * link to an AssociationVerticalType.
 */
namespace BraraLin
{
    using System;
    
    public class ProfileType : EntityBase
    {
        public int Id { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        public Nullable<bool> IsLocked { get; set; }
        public Nullable<int> AssociationVerticalTypeId { get; set; }
    
        public virtual AssociationVerticalType AssociationVerticalType { get; set; }
    }
}
