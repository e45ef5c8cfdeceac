/*
 * Names a class type and lists the revenue items in it, starting from an empty set.
 */
using System.Collections.Generic;

namespace BraraLin
{
    public class ClassType:EntityBase
    {
        public ClassType()
        {
            this.RevenueItems = new HashSet<RevenueItem>();

        }

        public int ClassTypeID { get; set; }
        public string ClassType1 { get; set; }
        public string Descr { get; set; }
    
        public virtual ICollection<RevenueItem> RevenueItems { get; set; }
    }
}
