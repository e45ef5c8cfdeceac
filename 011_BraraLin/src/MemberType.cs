/*
 * Names one member type, keyed by ID, and gathers its members in a set that starts empty.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class MemberType : EntityBase
    {
        public MemberType()
        {
            this.Members = new HashSet<Member>();
        }
    
        public int ID { get; set; }
        /// <summary>
        /// Suffixed because a member may not share its enclosing type's name.
        /// </summary>
        public string MemberType1 { get; set; }
        public string MemberTypeDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<Member> Members { get; set; }
    }
}
