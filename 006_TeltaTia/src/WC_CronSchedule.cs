/*
 * Holds the seven fields of a cron-style schedule as free text and joins them into one schedule
 * string. Each setter stores its part and calls the inherited OnPropertyChanged with that part's
 * name, and no part is checked.
 */
namespace TeltaTia
{
    public class WC_CronSchedule : WC_DataStructureBase
    {
        /// <summary>
        /// Joins the parts with single spaces in the order seconds, minutes, hours, day of month,
        /// month, day of week, year; with the defaults it yields "* * * ? * ? *". It has no setter
        /// and raises no notification of its own when a part changes.
        /// </summary>
        public string CronScheduleAsString
        {
            get { 
                return this.Seconds+" "+ this.Minutes+" "+ this.Hours+" "+ this.DayofMonth+" "+ this.Month+" "+ this.DayofWeek+" "+ this.Year; }
        }
        public string Seconds
        {
            get { return mstr_Seconds; }
            set { mstr_Seconds = value; OnPropertyChanged("Seconds"); }
        }

        public string Minutes
        {
            get { return mstr_Minutes; }
            set { mstr_Minutes = value; OnPropertyChanged("Minutes"); }
        }

        public string Hours
        {
            get { return mstr_Hours; }
            set { mstr_Hours = value; OnPropertyChanged("Hours"); }
        }

        public string DayofMonth
        {
            get { return mstr_DayofMonth; }
            set { mstr_DayofMonth = value; OnPropertyChanged("DayofMonth"); }
        }

        public string Month
        {
            get { return mstr_Month; }
            set { mstr_Month = value; OnPropertyChanged("Month"); }
        }

        public string DayofWeek
        {
            get { return mstr_DayofWeek; }
            set { mstr_DayofWeek = value; OnPropertyChanged("DayofWeek"); }
        }

        public string Year
        {
            get { return mstr_Year; }
            set { mstr_Year = value; OnPropertyChanged("Year"); }
        }

        private string mstr_Seconds = "*";
        private string mstr_Minutes = "*";
        private string mstr_Hours = "*";
        private string mstr_DayofMonth = "?";
        private string mstr_Month = "*";
        private string mstr_DayofWeek = "?";
        private string mstr_Year = "*";

    }
}
