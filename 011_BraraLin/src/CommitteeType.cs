/*
 * Defines a committee type with no integer ID, holding the CommitteeType1 string and a
 * description, and lists the committees of that type, starting empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class CommitteeType:EntityBase
    {
        public CommitteeType()
        {
            this.Committees = new HashSet<Committee>();

        }

        public string CommitteeType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<Committee> Committees { get; set; }
    }
}
