/*
 * Records one profile's membership in a committee, with title, start date, active state, term
 * expiry, notes and five free-text custom fields.
 */
using System;

namespace BraraLin
{
    public class CommitteeMember:EntityBase
    {
        public int CommitteeMemberID { get; set; }
        public Nullable<int> CommitteeID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        /// <summary>
        /// OrgProfileID has no reference property here, unlike ProfileID, which pairs with Profile.
        /// </summary>
        public Nullable<int> OrgProfileID { get; set; }
        public string Title { get; set; }
        public Nullable<System.DateTime> MemberSince { get; set; }
        /// <summary>
        /// Active and DateInactive are set independently, so a member can hold one without the
        /// other.
        /// </summary>
        public Nullable<bool> Active { get; set; }
        public Nullable<System.DateTime> DateInactive { get; set; }
        public string Notes { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<System.DateTime> TermExpires { get; set; }
        /// <summary>
        /// Custom1 to Custom5 are untyped strings whose meaning this class does not set.
        /// </summary>
        public string Custom1 { get; set; }
        public string Custom2 { get; set; }
        public string Custom3 { get; set; }
        public string Custom4 { get; set; }
        public string Custom5 { get; set; }
    
        public virtual Committee Committee { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
