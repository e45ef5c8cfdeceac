/*
 * Holds a survey header: its ID, title, description, an open flag, start and end dates, and
 * creation and change dates. Each property is marked WC_DataStructure(true), and each setter
 * stores its value and then raises OnPropertyChanged with the property's name.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    [Serializable]
    public class WC_Survey : WC_DataStructureBase
    {
        private int mint_SurveyID = 0;

        [WC_DataStructure(true)]
        public int SurveyID
        {
            get { return mint_SurveyID; }
            set
            {
                mint_SurveyID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SurveyID"));
            }
        }

        private string mstr_Title = "";

        [WC_DataStructure(true)]
        public string Title
        {
            get { return mstr_Title; }
            set
            {
                mstr_Title = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Title"));
            }
        }

        private string mstr_Descr = "";

        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set
            {
                mstr_Descr = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
            }
        }

        /// <summary>
        /// Stored independently of StartDate and EndDate; nothing here derives openness from the
        /// dates, so a survey stays closed until this flag is set.
        /// </summary>
        private bool mbol_IsOpen = false;

        [WC_DataStructure(true)]
        public bool IsOpen
        {
            get { return mbol_IsOpen; }
            set
            {
                mbol_IsOpen = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("IsOpen"));
            }
        }

        /// <summary>
        /// Like the other dates here, it defaults to midnight of the local date when the object is
        /// constructed.
        /// </summary>
        private DateTime mdte_StartDate = DateTime.Today;

        [WC_DataStructure(true)]
        public DateTime StartDate
        {
            get { return mdte_StartDate; }
            set
            {
                mdte_StartDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("StartDate"));
            }
        }

        /// <summary>
        /// Not checked against StartDate; the class accepts an EndDate earlier than StartDate.
        /// </summary>
        private DateTime mdte_EndDate = DateTime.Today;

        [WC_DataStructure(true)]
        public DateTime EndDate
        {
            get { return mdte_EndDate; }
            set
            {
                mdte_EndDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("EndDate"));
            }
        }


        private DateTime mdte_DateCreated = DateTime.Today;

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
            }
        }

        /// <summary>
        /// Not updated automatically when other properties change; callers must set it themselves
        /// when they save changes.
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;

        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
            }
        }

    }
}
