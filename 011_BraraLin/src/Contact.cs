/*
 * Logs one contact with a profile: date, type, subject, description, who talked with whom, hours
 * and a reminder date. It has optional links to a message, a sales opportunity, a task and a
 * project. There are two task links: TaskID with the Task reference for a single task, and a
 * separate Tasks collection that is empty at construction.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class Contact:EntityBase
    {
        public Contact()
        {
            this.Tasks = new HashSet<Task>();

        }

        public int ContactId { get; set; }
        /// <summary>
        /// ProfileId is a non-nullable int, unlike most IDs here, so every contact holds a profile
        /// ID, and it is zero if never set.
        /// </summary>
        public int ProfileId { get; set; }
        public Nullable<System.DateTime> ContactDate { get; set; }
        /// <summary>
        /// The name ContactType is taken by this string, so the reference to the ContactType class
        /// is named ContactType1.
        /// </summary>
        public string ContactType { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<System.DateTime> ReminderDate { get; set; }
        public string TalkedWith { get; set; }
        public string Contactee { get; set; }
        public Nullable<int> ContacteeUserNum { get; set; }
        public string Subject { get; set; }
        public Nullable<double> Hours { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<int> MessageID { get; set; }
        public Nullable<int> SalesID { get; set; }
        public Nullable<int> TaskID { get; set; }
        public string TalkedWithEmail { get; set; }
        public string ContacteeEmail { get; set; }
        public Nullable<bool> IsPublic { get; set; }
        public Nullable<int> ProjectID { get; set; }
    
        public virtual ContactType ContactType1 { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual SalesOpportunity SalesOpportunity { get; set; }
        public virtual Task Task { get; set; }
        public virtual ICollection<Task> Tasks { get; set; }
    }
}
