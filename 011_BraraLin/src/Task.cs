/*
 * Models a task with its scheduling, assignment, confirmation, time and support-tracking fields,
 * and links it to contacts, a profile, a sales opportunity, a user, a TaskType, time entries and
 * two other Task rows. Most fields are nullable, so null stands for no value, and each of the many
 * bool flags has three states. The class holds data only; no member enforces an order between
 * dates or a link between a flag and its date.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class Task : EntityBase
    {
        /// <summary>
        /// Both collections begin as empty HashSets, so a new task can take contacts and time
        /// entries at once.
        /// </summary>
        public Task()
        {
            this.Contacts = new HashSet<Contact>();
            this.TasksUserTimes = new HashSet<TasksUserTime>();
        }
    
        public int TaskId { get; set; }
        public string Descr { get; set; }
        public Nullable<int> UserNum { get; set; }
        public string Priority { get; set; }
        public Nullable<bool> MustConfirm { get; set; }
        public Nullable<bool> Confirmed { get; set; }
        public Nullable<System.DateTime> ConfirmedDate { get; set; }
        public Nullable<int> ConfirmedBy { get; set; }
        /// <summary>
        /// Because a string property already uses the name TaskType, the navigation to the TaskType
        /// entity is TaskType1 further down.
        /// </summary>
        public string TaskType { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<System.DateTime> DateDue { get; set; }
        public Nullable<bool> ReminderFlag { get; set; }
        public Nullable<System.DateTime> Reminder { get; set; }
        public Nullable<bool> Started { get; set; }
        public Nullable<System.DateTime> DateStarted { get; set; }
        public Nullable<int> StartedBy { get; set; }
        public Nullable<bool> Closed { get; set; }
        public Nullable<System.DateTime> DateClosed { get; set; }
        public Nullable<int> ClosedBy { get; set; }
        public Nullable<int> GlobalTask { get; set; }
        public Nullable<int> ContactID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string Notes { get; set; }
        public Nullable<int> ProjectID { get; set; }
        /// <summary>
        /// Hours, HoursProjected, Budget and Actual are doubles, so sums can drift: 0.1 + 0.2 gives
        /// 0.30000000000000004.
        /// </summary>
        public Nullable<double> Hours { get; set; }
        public Nullable<bool> IsPublic { get; set; }
        public Nullable<int> AssignedBy { get; set; }
        public Nullable<System.DateTime> DateAssigned { get; set; }
        public Nullable<double> HoursProjected { get; set; }
        public string NotifyWhenComplete { get; set; }
        public Nullable<double> Budget { get; set; }
        public Nullable<double> Actual { get; set; }
        public Nullable<bool> CreateContactOnClose { get; set; }
        public string PublicNotes { get; set; }
        /// <summary>
        /// ParentTaskID and RelatedTaskID are plain nullable ints; nothing in this class checks
        /// them against existing tasks or against TaskId.
        /// </summary>
        public Nullable<int> ParentTaskID { get; set; }
        /// <summary>
        /// No bound is applied here, so values below 0 or above 100 are stored as given.
        /// </summary>
        public Nullable<int> PercentComplete { get; set; }
        public string URL { get; set; }
        public Nullable<System.DateTime> OriginalDateDue { get; set; }
        public Nullable<System.DateTime> EstimatedStartDate { get; set; }
        public Nullable<int> DaysDueFromParentTaskClosed { get; set; }
        public Nullable<bool> Milestone { get; set; }
        public Nullable<System.DateTime> FirstResponse { get; set; }
        public Nullable<System.DateTime> InitialRequest { get; set; }
        public Nullable<int> ClosedSurveyResponse { get; set; }
        public Nullable<System.DateTime> ClosedSurveyResponseDate { get; set; }
        public Nullable<int> SalesID { get; set; }
        public Nullable<bool> TaskIsError { get; set; }
        public Nullable<bool> PhoneCall { get; set; }
        public Nullable<bool> DidNotRespond { get; set; }
        public Nullable<bool> FirstTimeResolution { get; set; }
        public Nullable<bool> HowTo { get; set; }
        public Nullable<bool> Technical { get; set; }
        public Nullable<int> ContactProfileID { get; set; }
        public string Impact { get; set; }
        public string Severity { get; set; }
        public string LevelOfEffort { get; set; }
        public Nullable<bool> FYIOnly { get; set; }
        public string Magnitude { get; set; }
        public string Release { get; set; }
        public Nullable<bool> NoAction { get; set; }
        public Nullable<int> RelatedTaskID { get; set; }
        /// <summary>
        /// Five free-text slots whose meaning this class does not fix.
        /// </summary>
        public string Custom1 { get; set; }
        public string Custom2 { get; set; }
        public string Custom3 { get; set; }
        public string Custom4 { get; set; }
        public string Custom5 { get; set; }
    
        /// <summary>
        /// Contacts is a collection while Contact is a single reference, so a task carries both a
        /// set of contacts and one separate contact link.
        /// </summary>
        public virtual ICollection<Contact> Contacts { get; set; }
        public virtual Contact Contact { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual SalesOpportunity SalesOpportunity { get; set; }
        /// <summary>
        /// Tasks1 and Task1 both reference Task, which gives this entity two self-links whose roles
        /// are not named in this class.
        /// </summary>
        public virtual Task Tasks1 { get; set; }
        public virtual Task Task1 { get; set; }
        public virtual TaskType TaskType1 { get; set; }
        public virtual User User { get; set; }
        public virtual ICollection<TasksUserTime> TasksUserTimes { get; set; }
    }
}
