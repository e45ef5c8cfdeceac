/*
 * Names a vertical and lists records under it that are typed ProfileType1, not ProfileType as in
 * AssociationVerticalType; the list starts empty.
 */
using System.Collections.Generic;

namespace BraraLin
{
    public class AssociationVertical:EntityBase
    {
        public AssociationVertical()
        {
            this.ProfileTypes = new HashSet<ProfileType1>();
        }

        public int AssociationVerticalId { get; set; }
        public string AssociationVerticalName { get; set; }

        public virtual ICollection<ProfileType1> ProfileTypes { get; set; }
    }
}
