/*
 * Names one member source and gathers the members that use it, starting from an empty set.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class MemberSource : EntityBase
    {
        public MemberSource()
        {
            this.Members = new HashSet<Member>();
        }
    
        /// <summary>
        /// Suffixed because a member may not share its enclosing type's name.
        /// </summary>
        public string MemberSource1 { get; set; }
        public string MemberSourceDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<Member> Members { get; set; }
    }
}
