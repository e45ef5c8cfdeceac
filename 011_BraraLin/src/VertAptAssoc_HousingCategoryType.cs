/*
 * Names a housing category type with a description and lists the VertAptAssoc_ProfileType_Property
 * rows under it; the constructor starts that collection empty, so it is not null on a new object.
 */
namespace BraraLin
{
    using System.Collections.Generic;
    
    public class VertAptAssoc_HousingCategoryType : EntityBase
    {
        public VertAptAssoc_HousingCategoryType()
        {
            this.VertAptAssoc_ProfileType_Property = new HashSet<VertAptAssoc_ProfileType_Property>();
        }
    
        public int Id { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        public virtual ICollection<VertAptAssoc_ProfileType_Property> VertAptAssoc_ProfileType_Property { get; set; }
    }
}
