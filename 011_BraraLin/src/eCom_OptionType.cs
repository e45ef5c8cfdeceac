/*
 * Option type row with a name and a description, plus an eCom_ItemOptionTypes collection created
 * empty so it is never null on a new instance.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System.Collections.Generic;
    
    public partial class eCom_OptionType : EntityBase
    {
        public eCom_OptionType()
        {
            this.eCom_ItemOptionTypes = new HashSet<eCom_ItemOptionTypes>();
        }
    
        public int OptionTypeID { get; set; }
        public string OptionType { get; set; }
        public string Descr { get; set; }
    
        public virtual ICollection<eCom_ItemOptionTypes> eCom_ItemOptionTypes { get; set; }
    }
}
