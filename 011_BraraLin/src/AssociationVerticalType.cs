/*
 * Names a vertical type and lists the AssociationInfo and ProfileType records that point to it;
 * both lists start empty on construction.
 */
using System.Collections.Generic;

namespace BraraLin
{
    public class AssociationVerticalType:EntityBase
    {
        public AssociationVerticalType()
        {
            this.AssociationInfoes = new HashSet<AssociationInfo>();
            this.ProfileTypes = new HashSet<ProfileType>();

        }

        public int Id { get; set; }
        public string Name { get; set; }
    
        public virtual ICollection<AssociationInfo> AssociationInfoes { get; set; }
        
        public virtual ICollection<ProfileType> ProfileTypes { get; set; }
    }
}
