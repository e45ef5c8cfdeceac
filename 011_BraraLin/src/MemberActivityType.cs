/*
 * Defines one kind of member activity and gathers the activities of that kind in a set that starts
 * empty, so Add works on a new instance.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class MemberActivityType : EntityBase
    {
        public MemberActivityType()
        {
            this.MemberActivities = new HashSet<MemberActivity>();
        }
    
        public int ActivityTypeID { get; set; }
        public string ActivityType { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        /// <summary>
        /// Three nullable flags, so each may be true, false or unset.
        /// </summary>
        public Nullable<bool> AddCode { get; set; }
        public Nullable<bool> DropCode { get; set; }
        public Nullable<bool> ChangeCode { get; set; }
    
        public virtual ICollection<MemberActivity> MemberActivities { get; set; }
    }
}
