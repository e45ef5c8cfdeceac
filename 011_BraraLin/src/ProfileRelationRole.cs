/*
 * Defines a named Role with a description, and keeps the ProfileRelation rows that use it in a
 * collection that starts empty.
 */
namespace BraraLin
{
    using System.Collections.Generic;
    
    public class ProfileRelationRole : EntityBase
    {
        public ProfileRelationRole()
        {
            this.ProfileRelations = new HashSet<ProfileRelation>();
        }
    
        public int ID { get; set; }
        public string Role { get; set; }
        public string Descr { get; set; }
    
        public virtual ICollection<ProfileRelation> ProfileRelations { get; set; }
    }
}
