/*
 * Records that a profile attended a meeting, with nullable meeting, committee and profile IDs and
 * a reference for each. Nothing here keeps the committee ID equal to the meeting's own committee.
 */
using System;

namespace BraraLin
{
    public class CommitteeMeetingAttendee:EntityBase
    {
        public int AttendeeID { get; set; }
        public Nullable<int> MeetingID { get; set; }
        public Nullable<int> CommitteeID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual Committee Committee { get; set; }
        public virtual CommitteeMeeting CommitteeMeeting { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
