/*
 * Holds one scheduled job's settings as bindable properties and derives display and classification
 * values from them. Each stored property keeps its value in a private field and passes its own
 * name to OnPropertyChanged when set. The computed properties have no setters, so the setters of
 * the values they read name them too, as Frequency and DataQueryID do. The job kind comes from
 * DataQueryID and ReportPath, checked in a fixed order. The schedule is either one of the named
 * frequencies or, when Frequency is blank, a cron expression assembled from seven separate fields,
 * and report parameter values are kept as a list of WC_Job_ReportParamValue items.
 */
using TeltaTia;
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_Job : WC_DataStructureBase
    {
        #region private properties

        private int mint_JobID = 0;
        private int mint_UserNum = 0;
        private string mstr_Title = "";
        private string mstr_Description = "";
        private string mstr_JobType = "";
        private string mstr_DeliveryType = "";
        private string mstr_DisplayType = "";
        private string mstr_SQL = "";
        private bool mbol_ValidateSQL = false;
        private string mstr_Email = "";
        private string mstr_URL = "";
        /// <summary>
        /// Defaults to Daily, so a new job reports IsDailyJob and IsFrequencySet as true and
        /// IsAdvancedCronSchedule as false.
        /// </summary>
        private string mstr_Frequency = "Daily";
        private int mint_DayOfWeek = 1;
        private int mint_DayOfMonth = 1;
        private bool mbol_NoEndDate = false;
        /// <summary>
        /// DateTime.Today is read when the object is constructed, so start and end both default to
        /// the creation date with a zero time part.
        /// </summary>
        private DateTime mdte_StartDate = DateTime.Today;
        private DateTime mdte_EndDate = DateTime.Today;
        private bool mbol_Inactive = false;
        private bool mbol_ShowSummary = false;
        private string mstr_CronSchedule = "";
        private int mint_DataQueryID = 0;
        private string mstr_ReportPath = "";
        private string mstr_Subject = "";
        private Int32 mint_TimeZoneID = 0;

        /// <summary>
        /// Both start as fresh empty instances, so callers can read User and iterate
        /// ReportParamValues on a new job without a null check, until a setter assigns null.
        /// </summary>
        private WC_User mobj_User = new WC_User();
        private List<WC_Job_ReportParamValue> mlst_ReportParamValues = new List<WC_Job_ReportParamValue>();
        private bool mbol_UseRelativeDates = false;

        //quartz.net scheduler properties below
        private string mstr_CronSecond = "";
        /// <summary>
        /// Each cron part starts empty; CronSchedule joins them with single spaces in second,
        /// minute, hour, day-of-month, month, day-of-week, year order.
        /// </summary>
        private string mstr_CronMinute = "";
        private string mstr_CronHour = "";
        private string mstr_CronDayOfMonth = "";
        private string mstr_CronMonth = "";
        private string mstr_CronDayOfWeek = "";
        private string mstr_CronYear = "";

        #endregion //private properties

        #region public properties

        [WC_DataStructure(true)]
        public Int32 JobID
        {
            get { return mint_JobID; }
            set { mint_JobID = value; OnPropertyChanged("JobID"); }
        }

        [WC_DataStructure(true)]
        public Int32 UserNum
        {
            get { return mint_UserNum; }
            set { mint_UserNum = value; OnPropertyChanged("UserNum"); }
        }

        [WC_DataStructure(true)]
        public String Title
        {
            get { return mstr_Title; }
            set { mstr_Title = value; OnPropertyChanged("Title"); }
        }

        [WC_DataStructure(true)]
        public String Description
        {
            get { return mstr_Description; }
            set { mstr_Description = value; OnPropertyChanged("Description"); }
        }

        [WC_DataStructure(true)]
        public String JobType
        {
            get { return mstr_JobType; }
            set { mstr_JobType = value; OnPropertyChanged("JobType"); }
        }

        [WC_DataStructure(true)]
        public String DeliveryType
        {
            get { return mstr_DeliveryType; }
            set { mstr_DeliveryType = value; OnPropertyChanged("DeliveryType"); }
        }

        [WC_DataStructure(true)]
        public String DisplayType
        {
            get { return mstr_DisplayType; }
            set { mstr_DisplayType = value; OnPropertyChanged("DisplayType"); }
        }

        [WC_DataStructure(true)]
        public String SQL
        {
            get { return mstr_SQL; }
            set { mstr_SQL = value; OnPropertyChanged("SQL"); }
        }

        [WC_DataStructure(true)]
        public bool ValidateSQL
        {
            get { return mbol_ValidateSQL; }
            set { mbol_ValidateSQL = value; OnPropertyChanged("ValidateSQL"); }
        }

        [WC_DataStructure(true)]
        public String Email
        {
            get { return mstr_Email; }
            set { mstr_Email = value; OnPropertyChanged("Email"); }
        }

        [WC_DataStructure(true)]
        public String Subject
        {
            get { return mstr_Subject; }
            set { mstr_Subject = value; OnPropertyChanged("Subject"); }
        }

        public String DisplaySubject
        {
            get 
            {
                // A Subject of only whitespace counts as unset: Subject "  " with Title " Weekly
                // sales " yields "Weekly sales".
                if (!string.IsNullOrEmpty(Subject.Trim()))
                {
                    return Subject.Trim();
                }
                else
                {
                    return Title.Trim();
                }
            }
        }

        [WC_DataStructure(true)]
        public String URL
        {
            get { return mstr_URL; }
            set { mstr_URL = value; OnPropertyChanged("URL"); }
        }

        [WC_DataStructure(true)]
        public String Frequency
        {
            get { return mstr_Frequency; }
            // Besides Frequency itself, every derived flag that reads Frequency is named here,
            // since those flags have no setters of their own to announce a change.
            set { mstr_Frequency = value; OnPropertyChanged("Frequency"); OnPropertyChanged("IsDailyJob"); OnPropertyChanged("IsWeeklyJob"); OnPropertyChanged("IsMonthlyJob"); OnPropertyChanged("IsFrequencySet"); OnPropertyChanged("IsFrequencyNotSet"); OnPropertyChanged("IsFrequencyNotSetOrIsDaily"); }
        }

        [WC_DataStructure(true)]
        public Int32 DayOfWeek
        {
            get { return mint_DayOfWeek; }
            set { mint_DayOfWeek = value; OnPropertyChanged("DayOfWeek"); }
        }

        [WC_DataStructure(true)]
        public Int32 DayOfMonth
        {
            get { return mint_DayOfMonth; }
            set { mint_DayOfMonth = value; OnPropertyChanged("DayOfMonth"); }
        }

        [WC_DataStructure(true)]
        public Boolean NoEndDate
        {
            get { return mbol_NoEndDate; }
            set { mbol_NoEndDate = value; OnPropertyChanged("NoEndDate"); }
        }

        [WC_DataStructure(true)]
        public DateTime StartDate
        {
            get { return mdte_StartDate; }
            set { mdte_StartDate = value; OnPropertyChanged("StartDate"); }
        }

        [WC_DataStructure(true)]
        public DateTime EndDate
        {
            get { return mdte_EndDate; }
            set { mdte_EndDate = value; OnPropertyChanged("EndDate"); }
        }

        [WC_DataStructure(true)]
        public Boolean Inactive
        {
            get { return mbol_Inactive; }
            set { mbol_Inactive = value; OnPropertyChanged("Inactive"); }
        }

        [WC_DataStructure(true)]
        public Boolean ShowSummary
        {
            get { return mbol_ShowSummary; }
            set { mbol_ShowSummary = value; OnPropertyChanged("ShowSummary"); }
        }

        [WC_DataStructure(true)]
        public String CronSchedule
        {
            get
            {
                // Built lazily: when the stored expression is blank, it is assembled from the cron
                // parts and kept in the field without a change notification. After that, editing a
                // cron part does not change the result until CronSchedule is set to a blank value
                // again.
                if (string.IsNullOrEmpty(mstr_CronSchedule.Trim()))
                {
                    // Example: parts 0, 30, 6, ?, *, MON-FRI and an empty year give "0 30 6 ? *
                    // MON-FRI ", and the Trim below drops the trailing space. If every part is
                    // empty the result is blank, so it is rebuilt on each read.
                    mstr_CronSchedule = CronSecond + " " + CronMinute + " " + CronHour + " " + CronDayOfMonth + " " + CronMonth + " " + CronDayOfWeek + " " + CronYear;
                    mstr_CronSchedule = mstr_CronSchedule.Trim();
                }

                return mstr_CronSchedule;
            }
            set { mstr_CronSchedule = value; OnPropertyChanged("CronSchedule"); }
        }

        [WC_DataStructure(true)]
        public Int32 DataQueryID
        {
            get { return mint_DataQueryID; }
            // HasDataQueryID is computed from this value, so it is named as well.
            set { mint_DataQueryID = value; OnPropertyChanged("DataQueryID"); OnPropertyChanged("HasDataQueryID"); }
        }

        public WC_User User
        {
            get { return mobj_User; }
            set { mobj_User = value; OnPropertyChanged("User"); }
        }

        public String TitleWithJobID
        {
            // Example: Title "Nightly export" and JobID 42 give "Nightly export (42)".
            get { return Title + " (" + JobID.ToString() + ")"; }
        }
        
        public Boolean HasDataQueryID
        {
            get
            {
                // Zero, the default, and any negative value mean no data query.
                if (DataQueryID > 0)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean IsDailyJob
        {
            get
            {
                // The comparison ignores case and surrounding spaces, so " DAILY " matches; the
                // same holds for the weekly and monthly checks below.
                if (Frequency.ToLower().Trim() == "daily")
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean IsWeeklyJob
        {
            get
            {
                if (Frequency.ToLower().Trim() == "weekly")
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean IsMonthlyJob
        {
            get
            {
                if (Frequency.ToLower().Trim() == "monthly")
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean IsFrequencySet
        {
            get
            {
                // Only the three named frequencies count. A blank value or any other text, such as
                // "Hourly", makes this false and IsFrequencyNotSet true.
                if (Frequency.ToLower().Trim() == "daily" || Frequency.ToLower().Trim() == "weekly" || Frequency.ToLower().Trim() == "monthly")
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean IsFrequencyNotSet
        {
            get
            {
                return !IsFrequencySet;
            }
        }

        public Boolean IsFrequencyNotSetOrIsDaily
        {
            get
            {
                // True for the default Daily value and for any blank or unrecognised frequency;
                // false only for weekly or monthly.
                if (IsFrequencyNotSet || IsDailyJob)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public String ReportPath
        {
            get { return mstr_ReportPath; }
            // Unlike most setters here, this one does not call OnPropertyChanged, so ReportName,
            // IsReport and IsNotReport are not announced when it changes.
            set { mstr_ReportPath = value; }
        }

        public String ReportName
        {
            get
            {
                if (!string.IsNullOrEmpty(ReportPath.Trim()))
                {
                    // Only the last path segment is returned: "Reports/Sales/Monthly" gives
                    // "Monthly".
                    return System.IO.Path.GetFileName(ReportPath.Trim());
                }
                else
                {
                    return "";
                }
            }
        }

        public Boolean IsReport
        {
            get
            {
                // A path of only whitespace counts as no report.
                if (string.IsNullOrEmpty(ReportPath.Trim()))
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
        }

        public Boolean IsNotReport
        {
            get{ return !IsReport; }
        }

        public List<WC_Job_ReportParamValue> ReportParamValues
        {
            // The getter returns the list object itself, so items that callers add or remove
            // change this job's list directly.
            get { return mlst_ReportParamValues; }
            set { mlst_ReportParamValues = value; OnPropertyChanged("ReportParamValues"); }
        }

        public Boolean HasDateReportParameterValue
        {
            get
            {
                Boolean _HasDateReportParameterValue = false;

                // Any exception raised while scanning, such as from a null item, is swallowed and
                // the property returns false.
                try
                {
                    foreach (WC_Job_ReportParamValue c in ReportParamValues)
                    {
                        // This is an exact type match, and the loop stops at the first DateTime
                        // parameter. An empty list, or one with no such parameter, leaves the
                        // result false.
                        if (c.ReportParameterValue.ParameterType == typeof(DateTime))
                        {
                            _HasDateReportParameterValue = true;
                            break;
                        }
                    }
                }
                catch (Exception)
                {
                }

                return _HasDateReportParameterValue;
            }
        }

        public Boolean UseRelativeDates
        {
            get { return mbol_UseRelativeDates; }
            set { mbol_UseRelativeDates = value; OnPropertyChanged("UseRelativeDates"); }
        }

        public Boolean IsDERT
        {
            get
            {
                // Same test as HasDataQueryID: any DataQueryID above zero.
                if (DataQueryID > 0)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean IsSQLCommand
        {
            get
            {
                // A job with neither a positive DataQueryID nor a non-blank ReportPath is treated
                // as a SQL command, whatever the SQL field holds.
                if (!IsDERT && !IsReport)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean IsAdvancedCronSchedule
        {
            get
            {
                // Only a blank or whitespace Frequency selects the cron-expression path. A
                // non-blank unrecognised value is neither advanced nor one of the named
                // frequencies.
                if (string.IsNullOrEmpty(Frequency.Trim()))
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public String JobClass
        {
            get
            {
                // The checks run in a fixed order, so a positive DataQueryID wins: DataQueryID 5
                // with a ReportPath set is "My Saved Query", not a report.
                if (IsDERT)
                {
                    return "My Saved Query";
                }
                else if (IsSQLCommand)
                {
                    return "SQL Command";
                }
                else if (IsReport)
                {
                    return "Standard/Custom Report";
                }
                else
                {
                    return "System Job";
                }
            }
        }

        public Int32 JobClassID
        {
            get
            {
                // Uses the same order as JobClass, so each ID matches the text returned there: 0
                // saved query, 1 SQL command, 2 report, 3 system job.
                if (IsDERT)
                {
                    return 0;
                }
                else if (IsSQLCommand)
                {
                    return 1;
                }
                else if (IsReport)
                {
                    return 2;
                }
                else
                {
                    return 3;
                }
            }
        }

        [WC_DataStructure(true)]
        public Int32 TimeZoneID
        {
            get { return mint_TimeZoneID; }
            set { mint_TimeZoneID = value; OnPropertyChanged("TimeZoneID"); }
        }

        [WC_DataStructure(true)]
        public String CronSecond
        {
            get { return mstr_CronSecond; }
            set { mstr_CronSecond = value; OnPropertyChanged("CronSecond"); }
        }
        
        [WC_DataStructure(true)]
        public String CronMinute
        {
            get { return mstr_CronMinute; }
            set { mstr_CronMinute = value; OnPropertyChanged("CronMinute"); }
        }
        
        [WC_DataStructure(true)]
        public String CronHour
        {
            get { return mstr_CronHour; }
            set { mstr_CronHour = value; OnPropertyChanged("CronHour"); }
        }
        
        [WC_DataStructure(true)]
        public String CronDayOfMonth
        {
            get { return mstr_CronDayOfMonth; }
            set { mstr_CronDayOfMonth = value; OnPropertyChanged("CronDayOfMonth"); }
        }
        
        [WC_DataStructure(true)]
        public String CronMonth
        {
            get { return mstr_CronMonth; }
            set { mstr_CronMonth = value; OnPropertyChanged("CronMonth"); }
        }
        
        [WC_DataStructure(true)]
        public String CronDayOfWeek
        {
            get { return mstr_CronDayOfWeek; }
            set { mstr_CronDayOfWeek = value; OnPropertyChanged("CronDayOfWeek"); }
        }
        
        [WC_DataStructure(true)]
        public String CronYear
        {
            get { return mstr_CronYear; }
            set { mstr_CronYear = value; OnPropertyChanged("CronYear"); }
        }

        #endregion //public properties
    }
}
