/*
 * Holds one contact record as a bindable data object whose state is a set of private fields with
 * defaults. Each public property returns its field on read; on write it stores the value and then
 * raises a property-changed notification through the inherited OnPropertyChanged. No property
 * validates, trims or converts its input, and no property touches another, so callers decide what
 * makes a consistent record. Every property except ProfileName carries WC_DataStructure(true).
 */
using System;
using System.CodeDom;
using System.Web;

using Newtonsoft.Json;


namespace TeltaTia
{
    /// <summary>
    /// Allows .NET runtime serialization of the private fields, which only succeeds if the base
    /// class and each field type are also marked serializable.
    /// </summary>
    [Serializable()]
    public class WC_Contact: WC_DataStructureBase
    {
        /// <summary>
        /// C# runs the field initializers below before this base constructor call, so the base
        /// constructor already sees the default values.
        /// </summary>
        public WC_Contact(): base()
        {
        }

        /// <summary>
        /// Identifier held as a double that starts at 0; the setter accepts any double, including
        /// fractions and negatives.
        /// </summary>
        private double      mdbl_ContactId                   = 0;
        private int         mint_ProfileId                   = 0;
        /// <summary>
        /// DateTime.Today is evaluated for each new instance, so an object built at 15:30 holds
        /// that day at 00:00 local time in this and the other date fields until a setter replaces
        /// it.
        /// </summary>
        private DateTime    mdte_ContactDate                 = DateTime.Today;
        /// <summary>
        /// String fields start as empty strings rather than null, so a fresh object reads back "",
        /// but the setters store null if they are given null.
        /// </summary>
        private string      mstr_ContactType                 = "";
        private string      mstr_Descr                       = "";
        private DateTime    mdte_DateCreated                 = DateTime.Today;
        private DateTime    mdte_DateChanged                 = DateTime.Today;
        private DateTime    mdte_ReminderDate                = DateTime.Today;
        private string      mstr_TalkedWith                  = "";
        private string      mstr_Contactee                   = "";
        /// <summary>
        /// ContacteeUserNum is a separate integer, and nothing in this class keeps it in step with
        /// the Contactee or ContacteeEmail strings.
        /// </summary>
        private int         mint_ContacteeUserNum            = 0;
        private string      mstr_Subject                     = "";
        private double      mdbl_Hours                       = 0;
        private string      mstr_ChangedBy                   = "";
        private int         mint_MessageID                   = 0;
        private int         mint_SalesID                     = 0;
        private int         mint_TaskID                      = 0;
        private string      mstr_TalkedWithEmail             = "";
        private string      mstr_ContacteeEmail              = "";
        private bool        mbol_IsPublic                    = false;
        private int         mint_ProjectID                   = 0;
        private string      mstr_ProfileName                 = "";

        [WC_DataStructure(true)]
        public double ContactId
        {
            get
            {
                return this.mdbl_ContactId;
            }
            set
            {
                this.mdbl_ContactId = value;
                // The field is written before the notification, so handlers that read ContactId
                // get the new value. The event fires on each assignment, even when the value is
                // unchanged, and its name string must match the property name exactly for bindings
                // to pick it up.
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContactId"));
            }
        }
        [WC_DataStructure(true)]
        public int ProfileId
        {
            get
            {
                return this.mint_ProfileId;
            }
            set
            {
                this.mint_ProfileId = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileId"));
            }
        }
        /// <summary>
        /// Dates are stored with whatever time part and Kind the caller supplies; nothing truncates
        /// them to a whole day the way the Today default is.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime ContactDate
        {
            get
            {
                return this.mdte_ContactDate;
            }
            set
            {
                this.mdte_ContactDate = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContactDate"));
            }
        }
        [WC_DataStructure(true)]
        public string ContactType
        {
            get
            {
                return this.mstr_ContactType;
            }
            set
            {
                this.mstr_ContactType = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContactType"));
            }
        }
        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return this.mstr_Descr;
            }
            set
            {
                this.mstr_Descr = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
            }
        }
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get
            {
                return this.mdte_DateCreated;
            }
            set
            {
                this.mdte_DateCreated = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
            }
        }
        /// <summary>
        /// Setting any other property does not refresh DateChanged or ChangedBy, so callers that
        /// track edits must assign them explicitly.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get
            {
                return this.mdte_DateChanged;
            }
            set
            {
                this.mdte_DateChanged = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }
        /// <summary>
        /// A ReminderDate of today cannot be told apart from one that was never set, because today
        /// is also the default.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime ReminderDate
        {
            get
            {
                return this.mdte_ReminderDate;
            }
            set
            {
                this.mdte_ReminderDate = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ReminderDate"));
            }
        }
        [WC_DataStructure(true)]
        public string TalkedWith
        {
            get
            {
                return this.mstr_TalkedWith;
            }
            set
            {
                this.mstr_TalkedWith = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TalkedWith"));
            }
        }
        [WC_DataStructure(true)]
        public string Contactee
        {
            get
            {
                return this.mstr_Contactee;
            }
            set
            {
                this.mstr_Contactee = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Contactee"));
            }
        }
        [WC_DataStructure(true)]
        public int ContacteeUserNum
        {
            get
            {
                return this.mint_ContacteeUserNum;
            }
            set
            {
                this.mint_ContacteeUserNum = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContacteeUserNum"));
            }
        }
        [WC_DataStructure(true)]
        public string Subject
        {
            get
            {
                return this.mstr_Subject;
            }
            set
            {
                this.mstr_Subject = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Subject"));
            }
        }
        /// <summary>
        /// Hours keeps the raw double, so values such as 1.5 or negative numbers pass through with
        /// no rounding or range check.
        /// </summary>
        [WC_DataStructure(true)]
        public double Hours
        {
            get
            {
                return this.mdbl_Hours;
            }
            set
            {
                this.mdbl_Hours = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Hours"));
            }
        }
        [WC_DataStructure(true)]
        public string ChangedBy
        {
            get
            {
                return this.mstr_ChangedBy;
            }
            set
            {
                this.mstr_ChangedBy = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
            }
        }
        /// <summary>
        /// MessageID, SalesID, TaskID and ProjectID are plain integers that default to 0, and this
        /// class never checks them against anything.
        /// </summary>
        [WC_DataStructure(true)]
        public int MessageID
        {
            get
            {
                return this.mint_MessageID;
            }
            set
            {
                this.mint_MessageID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MessageID"));
            }
        }
        [WC_DataStructure(true)]
        public int SalesID
        {
            get
            {
                return this.mint_SalesID;
            }
            set
            {
                this.mint_SalesID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SalesID"));
            }
        }
        [WC_DataStructure(true)]
        public int TaskID
        {
            get
            {
                return this.mint_TaskID;
            }
            set
            {
                this.mint_TaskID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TaskID"));
            }
        }
        /// <summary>
        /// TalkedWithEmail and ContacteeEmail are kept exactly as entered, with no format check or
        /// lowercasing.
        /// </summary>
        [WC_DataStructure(true)]
        public string TalkedWithEmail
        {
            get
            {
                return this.mstr_TalkedWithEmail;
            }
            set
            {
                this.mstr_TalkedWithEmail = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TalkedWithEmail"));
            }
        }
        [WC_DataStructure(true)]
        public string ContacteeEmail
        {
            get
            {
                return this.mstr_ContacteeEmail;
            }
            set
            {
                this.mstr_ContacteeEmail = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ContacteeEmail"));
            }
        }
        /// <summary>
        /// IsPublic starts false, so a new contact is not public until a caller sets it.
        /// </summary>
        [WC_DataStructure(true)]
        public bool IsPublic
        {
            get
            {
                return this.mbol_IsPublic;
            }
            set
            {
                this.mbol_IsPublic = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IsPublic"));
            }
        }
        [WC_DataStructure(true)]
        public int ProjectID
        {
            get
            {
                return this.mint_ProjectID;
            }
            set
            {
                this.mint_ProjectID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProjectID"));
            }
        }
        /// <summary>
        /// Stored and notified the same way as the attributed properties above; only the missing
        /// attribute sets it apart.
        /// </summary>
        public string ProfileName
        {
            get
            {
                return this.mstr_ProfileName;
            }
            set
            {
                this.mstr_ProfileName = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileName"));
            }
        }
    }
}
