/*
 * Holds one task record as a flat set of typed values, plus object links to its project, time
 * entries, contacts, a related task and a parent task. Each value lives in a private field that
 * starts at 0, false, an empty string or the date of the day the object is built, and a public
 * property reads and writes it. Most setters also pass the property's name to the inherited
 * OnPropertyChanged, so listeners hear of each assignment; ProjectName and the five object links
 * do not. No property checks, converts or links its value to any other, so keeping related values
 * consistent is left to the caller.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// Takes OnPropertyChanged from WC_DataStructureBase and declares no constructor, so every new
    /// instance starts from the field defaults below.
    /// </summary>
    public class WC_Task : WC_DataStructureBase
    {
        #region Fields
        /// <summary>
        /// Project object for this task; it stays null until a caller assigns Project, and it is
        /// never loaded from or matched against mint_ProjectID.
        /// </summary>
        private WC_Project mobj_Project;
        /// <summary>
        /// Time entries for the task; the list is not created here, so TaskHours returns null until
        /// a caller assigns one, and code that enumerates it must check for null first.
        /// </summary>
        private List<WC_TasksUserTime> mlst_TaskHours;
        /// <summary>
        /// Contacts for the task; like the time entry list, it starts null and is only ever filled
        /// by assignment through Contacts.
        /// </summary>
        private List<WC_Contact> mlst_Contacts;
        /// <summary>
        /// Related task object, kept apart from mint_RelatedTaskID; setting one never updates the
        /// other.
        /// </summary>
        private WC_Task mobj_RelatedTask;
        /// <summary>
        /// Parent task object; setting it does not change mint_ParentTaskID, and setting
        /// ParentTaskID does not load or clear this object.
        /// </summary>
        private WC_Task mobj_ParentTask;

        /// <summary>
        /// Every integer ID in this class defaults to 0, so a fresh instance reports 0 for each ID
        /// until it is loaded or assigned.
        /// </summary>
        private int mint_TaskId = 0;
        /// <summary>
        /// Strings start as empty rather than null, but the setters store whatever they are given,
        /// null included, so readers cannot assume a non-null value once a property has been
        /// written.
        /// </summary>
        private string mstr_Descr = "";
        private int mint_UserNum = 0;
        private string mstr_Priority = "";
        /// <summary>
        /// No rule ties this flag to mbol_Confirmed; Confirmed may be true while MustConfirm is
        /// false, and the reverse.
        /// </summary>
        private bool mbol_MustConfirm = false;
        private bool mbol_Confirmed = false;
        /// <summary>
        /// DateTime.Today is read as each instance is built, giving midnight of that local day; an
        /// object built at 23:59 and one built at 00:01 get default dates one day apart.
        /// </summary>
        private DateTime mdte_ConfirmedDate = DateTime.Today;
        /// <summary>
        /// Who confirmed is held as an integer ID, while mstr_ChangedBy below is a string; the two
        /// kinds of "by" value are not interchangeable.
        /// </summary>
        private int mint_ConfirmedBy = 0;
        private string mstr_TaskType = "";
        /// <summary>
        /// Defaults to the day the object is built, not to any stored creation time; a task that is
        /// never loaded keeps that day.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_ChangedBy = "";
        /// <summary>
        /// DateDue and mdte_OriginalDateDue both start at today but are separate fields; changing
        /// one leaves the other as it was.
        /// </summary>
        private DateTime mdte_DateDue = DateTime.Today;
        private bool mbol_ReminderFlag = false;
        /// <summary>
        /// The reminder date defaults to today even when mbol_ReminderFlag is false, so the date
        /// alone cannot tell whether a reminder is set.
        /// </summary>
        private DateTime mdte_Reminder = DateTime.Today;
        /// <summary>
        /// Started, Closed and Confirmed each pair a flag with a date and a user ID; because the
        /// date already defaults to today, a false flag still comes with a plausible date, so test
        /// the flag rather than the date.
        /// </summary>
        private bool mbol_Started = false;
        private DateTime mdte_DateStarted = DateTime.Today;
        private int mint_StartedBy = 0;
        /// <summary>
        /// Nothing here sets mdte_DateClosed, mint_ClosedBy or mint_PercentComplete when this flag
        /// changes; each is stored on its own.
        /// </summary>
        private bool mbol_Closed = false;
        private DateTime mdte_DateClosed = DateTime.Today;
        private int mint_ClosedBy = 0;
        private int mint_GlobalTask = 0;
        private int mint_ContactID = 0;
        private int mint_ProfileID = 0;
        private string mstr_Notes = "";
        private int mint_ProjectID = 0;
        /// <summary>
        /// Logged hours are stored as a plain double and are not summed from mlst_TaskHours; the
        /// two may differ.
        /// </summary>
        private double mdbl_Hours = 0;
        private bool mbol_IsPublic = false;
        private int mint_AssignedBy = 0;
        private DateTime mdte_DateAssigned = DateTime.Today;
        /// <summary>
        /// Projected hours, budget and actual are independent doubles with no range check, so
        /// negative values are kept as given.
        /// </summary>
        private double mdbl_HoursProjected = 0;
        /// <summary>
        /// Held as a single string; nothing in this class splits, parses or sends to its contents.
        /// </summary>
        private string mstr_NotifyWhenComplete = "";
        private double mdbl_Budget = 0;
        private double mdbl_Actual = 0;
        private bool mbol_CreateContactOnClose = false;
        private string mstr_PublicNotes = "";
        private int mint_ParentTaskID = 0;
        /// <summary>
        /// Stored as given; nothing keeps it between 0 and 100, so 150 or -5 is held unchanged.
        /// </summary>
        private int mint_PercentComplete = 0;
        private string mstr_URL = "";
        private DateTime mdte_OriginalDateDue = DateTime.Today;
        private DateTime mdte_EstimatedStartDate = DateTime.Today;
        /// <summary>
        /// A plain day count; no due date is worked out from it here, so a value of 3 leaves
        /// mdte_DateDue untouched.
        /// </summary>
        private int mint_DaysDueFromParentTaskClosed = 0;
        private bool mbol_Milestone = false;
        /// <summary>
        /// FirstResponse and InitialRequest both default to today, so on a fresh object the gap
        /// between them is zero.
        /// </summary>
        private DateTime mdte_FirstResponse = DateTime.Today;
        private DateTime mdte_InitialRequest = DateTime.Today;
        /// <summary>
        /// Survey result held as an integer with its own date; the date defaults to today whether
        /// or not a response exists.
        /// </summary>
        private int mint_ClosedSurveyResponse = 0;
        private DateTime mdte_ClosedSurveyResponseDate = DateTime.Today;
        private int mint_SalesID = 0;
        /// <summary>
        /// The category flags from here to mbol_NoAction are independent booleans; any mix, all
        /// true included, is accepted.
        /// </summary>
        private bool mbol_TaskIsError = false;
        private bool mbol_PhoneCall = false;
        private bool mbol_DidNotRespond = false;
        private bool mbol_FirstTimeResolution = false;
        private bool mbol_HowTo = false;
        private bool mbol_Technical = false;
        private int mint_ContactProfileID = 0;
        /// <summary>
        /// Impact, severity, effort and magnitude are free-form strings; no list of allowed values
        /// is enforced here.
        /// </summary>
        private string mstr_Impact = "";
        private string mstr_Severity = "";
        private string mstr_LevelOfEffort = "";
        private bool mbol_FYIOnly = false;
        private string mstr_Magnitude = "";
        private string mstr_Release = "";
        private bool mbol_NoAction = false;
        private int mint_RelatedTaskID = 0;
        /// <summary>
        /// Five general-purpose string slots, each with its own property and notification name.
        /// </summary>
        private string mstr_Custom1 = "";
        private string mstr_Custom2 = "";
        private string mstr_Custom3 = "";
        private string mstr_Custom4 = "";
        private string mstr_Custom5 = "";
        /// <summary>
        /// From here on the fields hold names, emails and departments for display; their properties
        /// carry no WC_DataStructure attribute.
        /// </summary>
        private string mstr_ProfileName = "";
        private string mstr_ProjectName = "";
        /// <summary>
        /// The assigned-to name, full name and email are set one by one; none is filled in from
        /// another.
        /// </summary>
        private string mstr_AssignedToName = "";
        private string mstr_AssignedToFullName = "";
        private string mstr_AssignedToEmail = "";
        private string mstr_AssignedToDepartment = "";
        /// <summary>
        /// Each department name sits beside its ID with no lookup between them, so setting one
        /// leaves the other as it was.
        /// </summary>
        private int mint_AssignedToDepartmentID = 0;
        private string mstr_AssignedToSubDepartment = "";
        private int mint_AssignedToSubDepartmentID = 0;
        /// <summary>
        /// These assigned-by display values are not tied to mint_AssignedBy; changing the ID does
        /// not refresh them.
        /// </summary>
        private string mstr_AssignedByName = "";
        private string mstr_AssignedByFullName = "";
        private string mstr_AssignedByEmail = "";
        private string mstr_AssignedByDepartment = "";
        private int mint_AssignedByDepartmentID = 0;
        private string mstr_AssignedBySubDepartment = "";
        private int mint_AssignedBySubDepartmentID = 0;
        #endregion
        #region Properties
        /// <summary>
        /// The attribute with permitNullUpdate: true sits on every property here that maps to a
        /// task column, from TaskId through Custom5; the display and object properties further down
        /// leave it off.
        /// </summary>
        [WC_DataStructure(permitNullUpdate: true)]
        public int TaskId
        {
            get
            {
                return mint_TaskId;
            }
            set
            {
                // Assigning a new ID does not reset any other field, so reusing an instance for
                // another task carries old values across unless each is set.
                mint_TaskId = value;
                // Raised on every assignment, even when the new value equals the old one, so
                // listeners may see repeated notices; the name is a literal string, so renaming
                // the property without changing it would send the old name.
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TaskId"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Descr
        {
            get
            {
                return mstr_Descr;
            }
            set
            {
                // A null value is stored as-is, replacing the empty default.
                mstr_Descr = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int UserNum
        {
            get
            {
                return mint_UserNum;
            }
            set
            {
                // Stored with no check that it matches any user; 0 stays the default when unset.
                mint_UserNum = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UserNum"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Priority
        {
            get
            {
                return mstr_Priority;
            }
            set
            {
                // Free text; no ordering or allowed set of priorities is enforced, so comparing
                // priorities is up to callers.
                mstr_Priority = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Priority"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool MustConfirm
        {
            get
            {
                return mbol_MustConfirm;
            }
            set
            {
                // Changing this flag does not clear or set Confirmed, ConfirmedDate or
                // ConfirmedBy.
                mbol_MustConfirm = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MustConfirm"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool Confirmed
        {
            get
            {
                return mbol_Confirmed;
            }
            set
            {
                // Setting this does not stamp ConfirmedDate or ConfirmedBy; a caller marking
                // confirmation must set all three.
                mbol_Confirmed = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Confirmed"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime ConfirmedDate
        {
            get
            {
                return mdte_ConfirmedDate;
            }
            set
            {
                // Kept as given, with time of day if present; the default carries midnight only.
                mdte_ConfirmedDate = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ConfirmedDate"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ConfirmedBy
        {
            get
            {
                return mint_ConfirmedBy;
            }
            set
            {
                mint_ConfirmedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ConfirmedBy"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string TaskType
        {
            get
            {
                return mstr_TaskType;
            }
            set
            {
                // Free text; no lookup or allowed list is applied.
                mstr_TaskType = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TaskType"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime DateCreated
        {
            get
            {
                return mdte_DateCreated;
            }
            set
            {
                // Can be set to any date, including one after DateChanged or DateClosed; no order
                // among the dates is checked.
                mdte_DateCreated = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime DateChanged
        {
            get
            {
                return mdte_DateChanged;
            }
            set
            {
                // Not updated when other properties change; a caller recording an edit must set
                // DateChanged and ChangedBy itself.
                mdte_DateChanged = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string ChangedBy
        {
            get
            {
                return mstr_ChangedBy;
            }
            set
            {
                // Unlike the integer ConfirmedBy, StartedBy, ClosedBy and AssignedBy, this holds a
                // string.
                mstr_ChangedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime DateDue
        {
            get
            {
                return mdte_DateDue;
            }
            set
            {
                // Does not copy into OriginalDateDue, so once both are set they can diverge.
                mdte_DateDue = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateDue"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool ReminderFlag
        {
            get
            {
                return mbol_ReminderFlag;
            }
            set
            {
                // Turning the flag on does not move the Reminder date away from its default of
                // today.
                mbol_ReminderFlag = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ReminderFlag"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime Reminder
        {
            get
            {
                return mdte_Reminder;
            }
            set
            {
                // Any date is accepted, including one already past or after DateDue.
                mdte_Reminder = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Reminder"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool Started
        {
            get
            {
                return mbol_Started;
            }
            set
            {
                // Setting true does not stamp DateStarted or StartedBy; the caller sets them
                // alongside.
                mbol_Started = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Started"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime DateStarted
        {
            get
            {
                return mdte_DateStarted;
            }
            set
            {
                // Holds its default of today until assigned, even while Started is false.
                mdte_DateStarted = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateStarted"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int StartedBy
        {
            get
            {
                return mint_StartedBy;
            }
            set
            {
                // An integer user ID, 0 when unset.
                mint_StartedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("StartedBy"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool Closed
        {
            get
            {
                return mbol_Closed;
            }
            set
            {
                // Closing sets nothing else; DateClosed, ClosedBy and PercentComplete change only
                // when set, and CreateContactOnClose and NotifyWhenComplete are just stored values
                // here.
                mbol_Closed = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Closed"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime DateClosed
        {
            get
            {
                return mdte_DateClosed;
            }
            set
            {
                // Defaults to today even for an open task, so check Closed before trusting it.
                mdte_DateClosed = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateClosed"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ClosedBy
        {
            get
            {
                return mint_ClosedBy;
            }
            set
            {
                // Stored as given; 0 when the task has not been closed or the value was never
                // loaded.
                mint_ClosedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ClosedBy"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int GlobalTask
        {
            get
            {
                return mint_GlobalTask;
            }
            set
            {
                // Stored as an integer rather than a boolean, so any value, not only 0 or 1, is
                // kept.
                mint_GlobalTask = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("GlobalTask"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ContactID
        {
            get
            {
                return mint_ContactID;
            }
            set
            {
                // Not matched against the Contacts list; the list may hold contacts other than
                // this ID.
                mint_ContactID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContactID"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ProfileID
        {
            get
            {
                return mint_ProfileID;
            }
            set
            {
                // Held separately from ContactProfileID and ProfileName; setting one leaves the
                // others as they were.
                mint_ProfileID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Notes
        {
            get
            {
                return mstr_Notes;
            }
            set
            {
                // Notes and PublicNotes are separate strings; nothing copies text between them.
                mstr_Notes = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Notes"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ProjectID
        {
            get
            {
                return mint_ProjectID;
            }
            set
            {
                // Does not load or clear the Project object, so ProjectID and Project can refer to
                // different projects until both are set.
                mint_ProjectID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProjectID"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public double Hours
        {
            get
            {
                return mdbl_Hours;
            }
            set
            {
                // Not derived from TaskHours; assigning TaskHours does not change this total, nor
                // does this change the list.
                mdbl_Hours = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Hours"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool IsPublic
        {
            get
            {
                return mbol_IsPublic;
            }
            set
            {
                // Only stored; nothing in this class hides or filters values when it is false.
                mbol_IsPublic = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IsPublic"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int AssignedBy
        {
            get
            {
                return mint_AssignedBy;
            }
            set
            {
                // Setting the ID does not refresh AssignedByName or the other assigned-by display
                // values.
                mint_AssignedBy = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedBy"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime DateAssigned
        {
            get
            {
                return mdte_DateAssigned;
            }
            set
            {
                // Kept apart from AssignedBy; neither is set when the other changes.
                mdte_DateAssigned = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateAssigned"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public double HoursProjected
        {
            get
            {
                return mdbl_HoursProjected;
            }
            set
            {
                // No relation to Hours is kept; Hours may exceed this without any signal.
                mdbl_HoursProjected = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("HoursProjected"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string NotifyWhenComplete
        {
            get
            {
                return mstr_NotifyWhenComplete;
            }
            set
            {
                // Stored only; nothing here checks its format or acts on it when the task closes.
                mstr_NotifyWhenComplete = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("NotifyWhenComplete"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public double Budget
        {
            get
            {
                return mdbl_Budget;
            }
            set
            {
                // Budget and Actual are separate doubles; no difference or overrun is computed
                // here.
                mdbl_Budget = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Budget"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public double Actual
        {
            get
            {
                return mdbl_Actual;
            }
            set
            {
                // Can be set freely; it is not summed from time entries or any other value.
                mdbl_Actual = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Actual"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool CreateContactOnClose
        {
            get
            {
                return mbol_CreateContactOnClose;
            }
            set
            {
                // A flag only; this class creates no contact when Closed is set.
                mbol_CreateContactOnClose = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreateContactOnClose"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string PublicNotes
        {
            get
            {
                return mstr_PublicNotes;
            }
            set
            {
                // Kept apart from Notes; setting one leaves the other unchanged.
                mstr_PublicNotes = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PublicNotes"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ParentTaskID
        {
            get
            {
                return mint_ParentTaskID;
            }
            set
            {
                // Does not set or clear the ParentTask object, so the two can disagree until the
                // caller sets both.
                mint_ParentTaskID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ParentTaskID"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int PercentComplete
        {
            get
            {
                return mint_PercentComplete;
            }
            set
            {
                // No clamping, so values outside 0 to 100 are held unchanged, and Closed is not
                // set at 100.
                mint_PercentComplete = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PercentComplete"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string URL
        {
            get
            {
                return mstr_URL;
            }
            set
            {
                // Stored as any string; no URL parsing or check is applied.
                mstr_URL = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("URL"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime OriginalDateDue
        {
            get
            {
                return mdte_OriginalDateDue;
            }
            set
            {
                // Can be overwritten like any other property; nothing here keeps it fixed once
                // DateDue first changes.
                mdte_OriginalDateDue = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OriginalDateDue"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime EstimatedStartDate
        {
            get
            {
                return mdte_EstimatedStartDate;
            }
            set
            {
                // Any date is accepted, including one after DateDue.
                mdte_EstimatedStartDate = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EstimatedStartDate"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int DaysDueFromParentTaskClosed
        {
            get
            {
                return mint_DaysDueFromParentTaskClosed;
            }
            set
            {
                // Stored only; changing it does not move DateDue, and nothing here reacts to the
                // parent task closing.
                mint_DaysDueFromParentTaskClosed = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DaysDueFromParentTaskClosed"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool Milestone
        {
            get
            {
                return mbol_Milestone;
            }
            set
            {
                // A flag only; it places no limit on dates, hours or other values.
                mbol_Milestone = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Milestone"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime FirstResponse
        {
            get
            {
                return mdte_FirstResponse;
            }
            set
            {
                // Defaults to today whether or not a response has happened, so the value cannot
                // show that none was made.
                mdte_FirstResponse = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FirstResponse"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime InitialRequest
        {
            get
            {
                return mdte_InitialRequest;
            }
            set
            {
                // Not compared with DateCreated or FirstResponse; any order of these dates is
                // accepted.
                mdte_InitialRequest = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InitialRequest"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ClosedSurveyResponse
        {
            get
            {
                return mint_ClosedSurveyResponse;
            }
            set
            {
                // Held as an integer with no range check, 0 when unset.
                mint_ClosedSurveyResponse = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ClosedSurveyResponse"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public DateTime ClosedSurveyResponseDate
        {
            get
            {
                return mdte_ClosedSurveyResponseDate;
            }
            set
            {
                // Not stamped when ClosedSurveyResponse is set; the caller assigns both.
                mdte_ClosedSurveyResponseDate = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ClosedSurveyResponseDate"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int SalesID
        {
            get
            {
                return mint_SalesID;
            }
            set
            {
                // An integer with no lookup; 0 when unset.
                mint_SalesID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SalesID"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool TaskIsError
        {
            get
            {
                return mbol_TaskIsError;
            }
            set
            {
                // Independent of Severity and Impact; setting it leaves both strings as they were.
                mbol_TaskIsError = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TaskIsError"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool PhoneCall
        {
            get
            {
                return mbol_PhoneCall;
            }
            set
            {
                // Each of these category flags has its own field and notification, and none clears
                // another when set.
                mbol_PhoneCall = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PhoneCall"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool DidNotRespond
        {
            get
            {
                return mbol_DidNotRespond;
            }
            set
            {
                // Stored only; it does not change FirstResponse.
                mbol_DidNotRespond = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DidNotRespond"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool FirstTimeResolution
        {
            get
            {
                return mbol_FirstTimeResolution;
            }
            set
            {
                // Stored as given; it is not worked out from FirstResponse, DateClosed or any
                // other value.
                mbol_FirstTimeResolution = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FirstTimeResolution"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool HowTo
        {
            get
            {
                return mbol_HowTo;
            }
            set
            {
                // Independent of Technical; both may be true at once.
                mbol_HowTo = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("HowTo"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool Technical
        {
            get
            {
                return mbol_Technical;
            }
            set
            {
                // A flag with no tie to TaskType or any other field.
                mbol_Technical = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Technical"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int ContactProfileID
        {
            get
            {
                return mint_ContactProfileID;
            }
            set
            {
                // Kept apart from ProfileID; the two may differ.
                mint_ContactProfileID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContactProfileID"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Impact
        {
            get
            {
                return mstr_Impact;
            }
            set
            {
                // Free text; no allowed set of impact values is enforced.
                mstr_Impact = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Impact"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Severity
        {
            get
            {
                return mstr_Severity;
            }
            set
            {
                // Free text like Impact; no ordering between severities is defined here.
                mstr_Severity = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Severity"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string LevelOfEffort
        {
            get
            {
                return mstr_LevelOfEffort;
            }
            set
            {
                // Not checked against HoursProjected or Budget.
                mstr_LevelOfEffort = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LevelOfEffort"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool FYIOnly
        {
            get
            {
                return mbol_FYIOnly;
            }
            set
            {
                // Independent of NoAction; both may be set at once.
                mbol_FYIOnly = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FYIOnly"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Magnitude
        {
            get
            {
                return mstr_Magnitude;
            }
            set
            {
                // Free text, stored unchanged.
                mstr_Magnitude = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Magnitude"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Release
        {
            get
            {
                return mstr_Release;
            }
            set
            {
                // Free text; no release list is consulted.
                mstr_Release = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Release"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool NoAction
        {
            get
            {
                return mbol_NoAction;
            }
            set
            {
                // Stored only; it does not close the task or set any date.
                mbol_NoAction = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("NoAction"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public int RelatedTaskID
        {
            get
            {
                return mint_RelatedTaskID;
            }
            set
            {
                // Does not set or clear the RelatedTask object; the ID and the object can refer to
                // different tasks until both are set.
                mint_RelatedTaskID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("RelatedTaskID"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Custom1
        {
            get
            {
                return mstr_Custom1;
            }
            set
            {
                // Custom1 through Custom5 each store any string, null included, with no length
                // limit in this class.
                mstr_Custom1 = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Custom1"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Custom2
        {
            get
            {
                return mstr_Custom2;
            }
            set
            {
                mstr_Custom2 = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Custom2"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Custom3
        {
            get
            {
                return mstr_Custom3;
            }
            set
            {
                mstr_Custom3 = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Custom3"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Custom4
        {
            get
            {
                return mstr_Custom4;
            }
            set
            {
                mstr_Custom4 = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Custom4"));
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Custom5
        {
            get
            {
                return mstr_Custom5;
            }
            set
            {
                mstr_Custom5 = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Custom5"));
            }
        }

        /// <summary>
        /// Carries no WC_DataStructure attribute, yet still notifies listeners on each assignment,
        /// as the other display properties below do.
        /// </summary>
        public string ProfileName
        { 
            get
            {
                return mstr_ProfileName;
            }
            set
            {
                mstr_ProfileName = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileName"));
            }
        }
        /// <summary>
        /// Unlike its neighbours, this setter raises no notification, so listeners are not told
        /// when ProjectName alone changes.
        /// </summary>
        public string ProjectName
        {
            get
            {
                return mstr_ProjectName;
            }
            set
            {
                // Stored without any link to ProjectID or Project; a project name set here may not
                // match the Project object.
                mstr_ProjectName = value;
            }
        }

        /// <summary>
        /// The assigned-to display values are set one by one; none is filled in from another or
        /// from UserNum.
        /// </summary>
        public string AssignedToName
        {
            get
            {
                return mstr_AssignedToName;
            }
            set
            {
                // Stored and announced by the name "AssignedToName"; listeners keyed on that
                // string depend on it staying the same.
                mstr_AssignedToName = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedToName"));
            }
        }
        public string AssignedToFullName
        {
            get
            {
                return mstr_AssignedToFullName;
            }
            set
            {
                mstr_AssignedToFullName = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedToFullName"));
            }
        }
        public string AssignedToEmail
        {
            get
            {
                return mstr_AssignedToEmail;
            }
            set
            {
                mstr_AssignedToEmail = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedToEmail"));
            }
        }
        public string AssignedToDepartment
        {
            get
            {
                return mstr_AssignedToDepartment;
            }
            set
            {
                mstr_AssignedToDepartment = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedToDepartment"));
            }
        }
        /// <summary>
        /// Held apart from AssignedToDepartment; setting the ID leaves the name as it was.
        /// </summary>
        public int AssignedToDepartmentID
        {
            get
            {
                return mint_AssignedToDepartmentID;
            }
            set
            {
                mint_AssignedToDepartmentID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedToDepartmentID"));
            }
        }
        public string AssignedToSubDepartment
        {
            get
            {
                return mstr_AssignedToSubDepartment;
            }
            set
            {
                mstr_AssignedToSubDepartment = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedToSubDepartment"));
            }
        }
        /// <summary>
        /// Held apart from AssignedToSubDepartment; each is set and notified on its own.
        /// </summary>
        public int AssignedToSubDepartmentID
        {
            get
            {
                return mint_AssignedToSubDepartmentID;
            }
            set
            {
                mint_AssignedToSubDepartmentID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedToSubDepartmentID"));
            }
        }
        /// <summary>
        /// The assigned-by display values mirror the assigned-to set but are not tied to the
        /// integer AssignedBy.
        /// </summary>
        public string AssignedByName
        {
            get
            {
                return mstr_AssignedByName;
            }
            set
            {
                mstr_AssignedByName = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedByName"));
            }
        }
        public string AssignedByFullName
        {
            get
            {
                return mstr_AssignedByFullName;
            }
            set
            {
                mstr_AssignedByFullName = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedByFullName"));
            }
        }
        public string AssignedByEmail
        {
            get
            {
                return mstr_AssignedByEmail;
            }
            set
            {
                mstr_AssignedByEmail = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedByEmail"));
            }
        }
        public string AssignedByDepartment
        {
            get
            {
                return mstr_AssignedByDepartment;
            }
            set
            {
                mstr_AssignedByDepartment = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedByDepartment"));
            }
        }
        /// <summary>
        /// Setting the ID leaves AssignedByDepartment unchanged.
        /// </summary>
        public int AssignedByDepartmentID
        {
            get
            {
                return mint_AssignedByDepartmentID;
            }
            set
            {
                mint_AssignedByDepartmentID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedByDepartmentID"));
            }
        }
        public string AssignedBySubDepartment
        {
            get
            {
                return mstr_AssignedBySubDepartment;
            }
            set
            {
                mstr_AssignedBySubDepartment = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedBySubDepartment"));
            }
        }
        /// <summary>
        /// Paired by name with AssignedBySubDepartment but stored and notified alone.
        /// </summary>
        public int AssignedBySubDepartmentID
        {
            get
            {
                return mint_AssignedBySubDepartmentID;
            }
            set
            {
                mint_AssignedBySubDepartmentID = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssignedBySubDepartmentID"));
            }
        }

        /// <summary>
        /// Carries no attribute and raises no notification; assigning a project leaves ProjectID
        /// and ProjectName unchanged.
        /// </summary>
        public WC_Project Project
        {
            get
            {
                return mobj_Project;
            }
            set
            {
                // Stores the reference given, so changes made to that project through another
                // reference are seen here too.
                mobj_Project = value;
            }
        }
        /// <summary>
        /// The getter hands out the stored list itself, so adding to or removing from it changes
        /// this task's entries with no notification.
        /// </summary>
        public List<WC_TasksUserTime> TaskHours
        {
            get
            {
                return mlst_TaskHours;
            }
            set
            {
                // Stores the reference given rather than a copy; both holders of that list then
                // share every later change.
                mlst_TaskHours = value;
            }
        }
        /// <summary>
        /// Returns the stored list itself, which is null until assigned.
        /// </summary>
        public List<WC_Contact> Contacts
        {
            get
            {
                return mlst_Contacts;
            }
            set
            {
                // Stores the reference given, so the caller and this task share one list.
                mlst_Contacts = value;
            }
        }
        /// <summary>
        /// Not loaded from RelatedTaskID and raises no notification when assigned.
        /// </summary>
        public WC_Task RelatedTask
        {
            get
            {
                return mobj_RelatedTask;
            }
            set
            {
                mobj_RelatedTask = value;
            }
        }
        /// <summary>
        /// Assigning it leaves ParentTaskID unchanged, so the ID and the object can disagree until
        /// the caller sets both.
        /// </summary>
        public WC_Task ParentTask
        {
            get
            {
                return mobj_ParentTask;
            }
            set
            {
                mobj_ParentTask = value;
            }
        }
        #endregion
    }
}
