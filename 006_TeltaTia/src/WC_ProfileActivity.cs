/*
 * Holds one profile activity with change-notifying properties and adds read-only text forms of its
 * dates for display. Unlike the campaign classes, its setters call the string overload of
 * OnPropertyChanged and carry no WC_DataStructure attribute. The AsString properties compute their
 * text on every read, and no setter raises a notification for them.
 */
using System;

namespace TeltaTia
{
    public class WC_ProfileActivity : WC_DataStructureBase
    {
        /// <summary>
        /// Because DatePosted defaults to DateTime.Today, a new activity is posted at midnight, and
        /// DatePostedAsString shows the time elapsed since then.
        /// </summary>
        private DateTime mdte_DatePosted = System.DateTime.Today;
        public DateTime DatePosted
        {
            get { return this.mdte_DatePosted; }
            set { this.mdte_DatePosted = value; OnPropertyChanged("DatePosted"); }
        }

        private DateTime mdte_DateClosed = System.DateTime.Today;
        public DateTime DateClosed
        {
            get { return this.mdte_DateClosed; }
            set { this.mdte_DateClosed = value; OnPropertyChanged("DateClosed"); }
        }

        private DateTime mdte_DateDue = System.DateTime.Today;
        public DateTime DateDue
        {
            get { return this.mdte_DateDue; }
            set { this.mdte_DateDue = value; OnPropertyChanged("DateDue"); }
        }

        private string mstr_Title = "";
        public string Title
        {
            get { return this.mstr_Title; }
            set { this.mstr_Title = value; OnPropertyChanged("Title"); }
        }

        private int mint_ID = 0;
        public int ID
        {
            get { return this.mint_ID; }
            set { this.mint_ID = value; OnPropertyChanged("ID"); }
        }

        private string mstr_Type = "";
        public string Type
        {
            get { return this.mstr_Type; }
            set { this.mstr_Type = value; OnPropertyChanged("Type"); }
        }

        private string mstr_Descr = "";
        public string Descr
        {
            get { return this.mstr_Descr; }
            set { this.mstr_Descr = value; OnPropertyChanged("Descr"); }
        }

        private string mstr_ActivityType = "";
        public string ActivityType
        {
            get { return this.mstr_ActivityType; }
            set { this.mstr_ActivityType = value; OnPropertyChanged("ActivityType"); }
        }

        private bool mbol_Closed = false;
        public bool Closed
        {
            get { return this.mbol_Closed; }
            set { this.mbol_Closed = value; OnPropertyChanged("Closed"); }
        }

        private double mstr_Amount = 0;
        public double Amount
        {
            get { return this.mstr_Amount; }
            set { this.mstr_Amount = value; OnPropertyChanged("Amount"); }
        }

        private int mint_ProfileID = 0;
        public int ProfileID
        {
            get { return this.mint_ProfileID; }
            set { this.mint_ProfileID = value; OnPropertyChanged("ProfileID"); }
        }

        private string mstr_Name = "";
        public string Name
        {
            get { return this.mstr_Name; }
            set { this.mstr_Name = value; OnPropertyChanged("Name"); }
        }

        /// <summary>
        /// Picks a format by whole days elapsed: under one day shows hours and minutes, 1 to 30
        /// days shows days and hours, and 31 or more shows the long date. The %d, %h and %m
        /// specifiers give days, hours from 0 to 23 and minutes from 0 to 59.
        /// </summary>
        public string DatePostedAsString
        {
            get
            {
                // DateTime.Now is read on every call, so the text changes over time. A DatePosted
                // in the future gives Days of at most 0 and takes the first branch.
                TimeSpan tmsp_PostedAgo = DateTime.Now.Subtract(this.DatePosted);
                string postedAgo = String.Format("{0:%d}d {0:%h}h {0:%m}m", tmsp_PostedAgo);

                // For example, 3 hours 7 minutes ago gives "3h 7m", and 2 days 5 hours 10 minutes
                // ago gives "2d 5h", dropping the minutes.
                if (tmsp_PostedAgo.Days < 1)
                {
                    postedAgo = String.Format("{0:%h}h {0:%m}m", tmsp_PostedAgo);
                }
                else if (tmsp_PostedAgo.Days < 31)
                {
                    postedAgo = String.Format("{0:%d}d {0:%h}h", tmsp_PostedAgo);
                }
                else
                {
                    // "D" is the current culture's long date pattern, so this text changes with
                    // the thread culture.
                    postedAgo = this.DatePosted.ToString("D");
                }

                return postedAgo;
            }
        }

        public string DateClosedAsString
        {
            get { return DateClosed.ToShortDateString(); }
        }

        public string DateDueAsString
        {
            get { return DateDue.ToShortDateString(); }
        }
    }
}
