/*
 * Records one activity entry for a profile, with its type, dates, status and optional billing and
 * entity links. Nothing here sets any value, so every navigation reference starts null, and so
 * does each nullable field.
 */
namespace BraraLin
{
    using System;
    
    public partial class MemberActivity : EntityBase
    {
        public int ActivityID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        /// <summary>
        /// An id and a free-text ActivityType are both stored; this class does not keep them in
        /// agreement with each other or with the MemberActivityType reference.
        /// </summary>
        public Nullable<int> ActivityTypeID { get; set; }
        public string ActivityType { get; set; }
        public Nullable<System.DateTime> ActivityDate { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<int> EntityID { get; set; }
        public string ExternalID { get; set; }
        public Nullable<bool> PrimaryEntity { get; set; }
        /// <summary>
        /// These flags and MemberSince are stored on the activity itself; nothing in this class
        /// copies them from or to the Profile.
        /// </summary>
        public Nullable<bool> Member { get; set; }
        public Nullable<bool> Prospect { get; set; }
        public string Source { get; set; }
        public string Status { get; set; }
        public Nullable<System.DateTime> MemberSince { get; set; }
        public Nullable<System.DateTime> ActivityStartDate { get; set; }
        public Nullable<System.DateTime> ActivityEndDate { get; set; }
        public Nullable<int> BillingID { get; set; }
        public Nullable<bool> Inactive { get; set; }
        public Nullable<System.DateTime> DateInactive { get; set; }
        public string ActivityValue { get; set; }
    
        public virtual Billing Billing { get; set; }
        public virtual Entity Entity { get; set; }
        public virtual MemberActivityType MemberActivityType { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
