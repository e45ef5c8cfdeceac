/*
 * Holds one job application: the listing and profile it links, an optional referring profile, and
 * the resume as both a content ID and a URL. It also keeps free-text background and status fields,
 * hire and release dates, an active flag, and who changed it and when. Each property writes its
 * private field and then calls the inherited OnPropertyChanged with a PropertyChangedEventArgs
 * naming that property, and every property carries WC_DataStructure(true). The class checks
 * nothing and keeps no field in step with another, so those rules lie with whoever fills it.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_JobApplication : WC_DataStructureBase
    {
        #region Properties

        #region Primary key fields

        /// <summary>
        /// ApplicationID is the only member in the primary key region, but its attribute matches
        /// every other property's, so only the region marks it.
        /// </summary>
        [WC_DataStructure(true)]
        public int ApplicationID
        {
            get
            {
                return mint_ApplicationID;
            }
            set
            {
                mint_ApplicationID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ApplicationID"));
            }
        }

        #endregion

        [WC_DataStructure(true)]
        public int JobListingID
        {
            get
            {
                return mint_JobListingID;
            }
            set
            {
                mint_JobListingID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("JobListingID"));
            }
        }

        [WC_DataStructure(true)]
        public int ProfileID
        {
            get
            {
                return mint_ProfileID;
            }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
            }
        }

        /// <summary>
        /// Starts at 0 like the other IDs; nothing here tells a zero reference apart from a real
        /// one, so callers must treat 0 by their own rule.
        /// </summary>
        [WC_DataStructure(true)]
        public int ReferringProfileID
        {
            get
            {
                return mint_ReferringProfileID;
            }
            set
            {
                mint_ReferringProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReferringProfileID"));
            }
        }

        /// <summary>
        /// ResumeContentID and ResumeURL are set independently; either, both or neither may be
        /// filled, and setting one leaves the other untouched.
        /// </summary>
        [WC_DataStructure(true)]
        public int ResumeContentID
        {
            get
            {
                return mint_ResumeContentID;
            }
            set
            {
                mint_ResumeContentID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ResumeContentID"));
            }
        }

        [WC_DataStructure(true)]
        public string ResumeURL
        {
            get
            {
                return mstr_ResumeURL;
            }
            set
            {
                mstr_ResumeURL = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ResumeURL"));
            }
        }

        [WC_DataStructure(true)]
        public string Experience
        {
            get
            {
                return mstr_Experience;
            }
            set
            {
                mstr_Experience = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Experience"));
            }
        }

        [WC_DataStructure(true)]
        public string Education
        {
            get
            {
                return mstr_Education;
            }
            set
            {
                mstr_Education = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Education"));
            }
        }

        [WC_DataStructure(true)]
        public string AreaOfStudy
        {
            get
            {
                return mstr_AreaOfStudy;
            }
            set
            {
                mstr_AreaOfStudy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("AreaOfStudy"));
            }
        }

        [WC_DataStructure(true)]
        public string EducationLevel
        {
            get
            {
                return mstr_EducationLevel;
            }
            set
            {
                mstr_EducationLevel = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EducationLevel"));
            }
        }

        [WC_DataStructure(true)]
        public string OtherInfo
        {
            get
            {
                return mstr_OtherInfo;
            }
            set
            {
                mstr_OtherInfo = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OtherInfo"));
            }
        }

        [WC_DataStructure(true)]
        public string Status
        {
            get
            {
                return mstr_Status;
            }
            set
            {
                mstr_Status = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Status"));
            }
        }

        /// <summary>
        /// Salary is free text, not a number, so any formatting or parsing happens outside this
        /// class.
        /// </summary>
        [WC_DataStructure(true)]
        public string Salary
        {
            get
            {
                return mstr_Salary;
            }
            set
            {
                mstr_Salary = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Salary"));
            }
        }

        /// <summary>
        /// Both dates default to the day of construction, so an application that has not been hired
        /// or released still reports that day rather than an empty date. No check keeps ReleaseDate
        /// on or after HireDate.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime HireDate
        {
            get
            {
                return mdte_HireDate;
            }
            set
            {
                mdte_HireDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("HireDate"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime ReleaseDate
        {
            get
            {
                return mdte_ReleaseDate;
            }
            set
            {
                mdte_ReleaseDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReleaseDate"));
            }
        }

        /// <summary>
        /// Defaults to false, so a new application is inactive until a caller sets it.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Active
        {
            get
            {
                return mbol_Active;
            }
            set
            {
                mbol_Active = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Active"));
            }
        }

        /// <summary>
        /// Starts as "Web" and is not refreshed by any other setter, so later edits keep that value
        /// unless the caller sets it.
        /// </summary>
        [WC_DataStructure(true)]
        public string ChangedBy
        {
            get
            {
                return mstr_ChangedBy;
            }
            set
            {
                mstr_ChangedBy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
            }
        }

        /// <summary>
        /// Nothing here updates ChangedDate when another property changes, so the caller must set
        /// it on each edit.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime ChangedDate
        {
            get
            {
                return mdte_ChangedDate;
            }
            set
            {
                mdte_ChangedDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ChangedDate"));
            }
        }

        #endregion

        #region Private fields

        private int mint_ApplicationID = 0;
        private int mint_JobListingID = 0;
        private int mint_ProfileID = 0;
        private int mint_ReferringProfileID = 0;
        private int mint_ResumeContentID = 0;
        private string mstr_ResumeURL = "";
        private string mstr_Experience = "";
        private string mstr_Education = "";
        private string mstr_AreaOfStudy = "";
        private string mstr_EducationLevel = "";
        private string mstr_OtherInfo = "";
        private string mstr_Status = "";
        private string mstr_Salary = "";
        /// <summary>
        /// Field initializers run once per new instance, so DateTime.Today gives midnight of the
        /// creation day, and objects built on different days get different defaults.
        /// </summary>
        private DateTime mdte_HireDate = DateTime.Today;
        private DateTime mdte_ReleaseDate = DateTime.Today;
        private bool mbol_Active = false;
        private string mstr_ChangedBy = "Web";
        /// <summary>
        /// Unlike the two dates above, DateTime.Now keeps the time of day. An instance built at
        /// 14:30 records 14:30 here but midnight in HireDate.
        /// </summary>
        private DateTime mdte_ChangedDate = DateTime.Now;

        #endregion

    }
}
