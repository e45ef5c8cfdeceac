/*
 * Records one committee meeting: title, purpose, date and a separate time string, agenda, minutes
 * and its own address. It has an optional committee ID and a set of attendees that starts empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class CommitteeMeeting:EntityBase
    {
        public CommitteeMeeting()
        {
            this.CommitteeMeetingAttendees = new HashSet<CommitteeMeetingAttendee>();

        }

        public int MeetingID { get; set; }
        public Nullable<int> CommitteeID { get; set; }
        public string Title { get; set; }
        public string Purpose { get; set; }
        public Nullable<System.DateTime> MeetingDate { get; set; }
        /// <summary>
        /// MeetingTime is a string kept apart from the nullable MeetingDate, so the time is neither
        /// parsed nor merged into the date here.
        /// </summary>
        public string MeetingTime { get; set; }
        public string MeetingAgenda { get; set; }
        public string MeetingMinutes { get; set; }
        public string Notes { get; set; }
        /// <summary>
        /// These address fields are separate from the Meet fields on Committee, so a meeting keeps
        /// its own location.
        /// </summary>
        public string MeetingAddress1 { get; set; }
        public string MeetingAddress2 { get; set; }
        public string MeetingCity { get; set; }
        public string MeetingState { get; set; }
        public string MeetingZip { get; set; }
        public string MeetingZipExt { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual Committee Committee { get; set; }
        public virtual ICollection<CommitteeMeetingAttendee> CommitteeMeetingAttendees { get; set; }
    }
}
