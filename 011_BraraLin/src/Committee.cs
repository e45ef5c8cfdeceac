/*
 * Describes a committee with its type, affiliation code, active and ongoing flags, date range and
 * meeting address. Its meetings, attendees and members sit in three collections that start empty.
 * Attendees can be reached both here and under each CommitteeMeeting, since
 * CommitteeMeetingAttendee carries both a CommitteeID and a MeetingID.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class Committee:EntityBase
    {
        public Committee()
        {
            this.CommitteeMeetings = new HashSet<CommitteeMeeting>();
            this.CommitteeMeetingAttendees = new HashSet<CommitteeMeetingAttendee>();
            this.CommitteeMembers = new HashSet<CommitteeMember>();

        }

        public int CommitteeID { get; set; }
        /// <summary>
        /// AffCode is a string whose name matches Affiliation.AffCode, with the Affiliation
        /// reference below sitting beside it.
        /// </summary>
        public string AffCode { get; set; }
        /// <summary>
        /// The name CommitteeType is taken by this string, so the reference to the CommitteeType
        /// class is named CommitteeType1.
        /// </summary>
        public string CommitteeType { get; set; }
        public string Name { get; set; }
        public string Descr { get; set; }
        public Nullable<bool> Active { get; set; }
        public Nullable<bool> OnGoing { get; set; }
        /// <summary>
        /// StartDate and EndDate are nullable and are not checked against each other or against
        /// OnGoing.
        /// </summary>
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public string AssignedTo { get; set; }
        public string Notes { get; set; }
        public Nullable<bool> IsPublic { get; set; }
        public string MeetAddress1 { get; set; }
        public string MeetAddress2 { get; set; }
        public string MeetCity { get; set; }
        public string MeetState { get; set; }
        public string MeetZip { get; set; }
        public string MeetZipExt { get; set; }
    
        public virtual Affiliation Affiliation { get; set; }
        public virtual CommitteeType CommitteeType1 { get; set; }
        public virtual ICollection<CommitteeMeeting> CommitteeMeetings { get; set; }
        public virtual ICollection<CommitteeMeetingAttendee> CommitteeMeetingAttendees { get; set; }
        public virtual ICollection<CommitteeMember> CommitteeMembers { get; set; }
    }
}
