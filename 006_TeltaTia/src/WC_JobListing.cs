/*
 * Holds one job listing: who posts it and for which entity, the position details, pay and category
 * text, how to apply, the posting window, an invoice number and two flags. Each property writes
 * its private field and then passes a PropertyChangedEventArgs with its own name to the inherited
 * OnPropertyChanged, and every property is marked WC_DataStructure(true). Defaults give a new
 * listing one opening, hours of "40", a posting window that opens the day the object is built and
 * closes 45 days later, Active false and ChangedBy "Web". No setter checks a value or adjusts
 * another.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_JobListing : WC_DataStructureBase
    {
        #region Properties

        #region Primary key fields

        /// <summary>
        /// JobListingID alone sits in the primary key region, but its attribute is the same as on
        /// every other property, so the attribute does not mark it out.
        /// </summary>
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

        #endregion

        /// <summary>
        /// ProfileID and EntityID both default to 0 and are independent; nothing here relates the
        /// two or rejects 0.
        /// </summary>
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

        [WC_DataStructure(true)]
        public int EntityID
        {
            get
            {
                return mint_EntityID;
            }
            set
            {
                mint_EntityID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EntityID"));
            }
        }

        [WC_DataStructure(true)]
        public string PositionTitle
        {
            get
            {
                return mstr_PositionTitle;
            }
            set
            {
                mstr_PositionTitle = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PositionTitle"));
            }
        }

        /// <summary>
        /// Starts at 1, not 0, yet accepts any int, including zero or negatives, without complaint.
        /// </summary>
        [WC_DataStructure(true)]
        public int NumberOfOpenings
        {
            get
            {
                return mint_NumberOfOpenings;
            }
            set
            {
                mint_NumberOfOpenings = value;
                OnPropertyChanged(new PropertyChangedEventArgs("NumberOfOpenings"));
            }
        }

        [WC_DataStructure(true)]
        public string PositionType
        {
            get
            {
                return mstr_PositionType;
            }
            set
            {
                mstr_PositionType = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PositionType"));
            }
        }

        [WC_DataStructure(true)]
        public string Benefits
        {
            get
            {
                return mstr_Benefits;
            }
            set
            {
                mstr_Benefits = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Benefits"));
            }
        }

        /// <summary>
        /// PositionStartDate is independent of the posting window; it defaults to today and is
        /// never compared with PostingStartDate or PostingEndDate.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime PositionStartDate
        {
            get
            {
                return mdte_PositionStartDate;
            }
            set
            {
                mdte_PositionStartDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PositionStartDate"));
            }
        }

        [WC_DataStructure(true)]
        public string Duties
        {
            get
            {
                return mstr_Duties;
            }
            set
            {
                mstr_Duties = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Duties"));
            }
        }

        [WC_DataStructure(true)]
        public string ExperienceRequired
        {
            get
            {
                return mstr_ExperienceRequired;
            }
            set
            {
                mstr_ExperienceRequired = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ExperienceRequired"));
            }
        }

        /// <summary>
        /// WageSalary and WageSalaryFrequency are both free text, and nothing pairs them, so a wage
        /// with an empty frequency is accepted.
        /// </summary>
        [WC_DataStructure(true)]
        public string WageSalary
        {
            get
            {
                return mstr_WageSalary;
            }
            set
            {
                mstr_WageSalary = value;
                OnPropertyChanged(new PropertyChangedEventArgs("WageSalary"));
            }
        }

        [WC_DataStructure(true)]
        public string WageSalaryFrequency
        {
            get
            {
                return mstr_WageSalaryFrequency;
            }
            set
            {
                mstr_WageSalaryFrequency = value;
                OnPropertyChanged(new PropertyChangedEventArgs("WageSalaryFrequency"));
            }
        }

        /// <summary>
        /// CategoryCodeID and CategoryCode are stored separately; setting one never looks up or
        /// changes the other, so they can disagree.
        /// </summary>
        [WC_DataStructure(true)]
        public int CategoryCodeID
        {
            get
            {
                return mint_CategoryCodeID;
            }
            set
            {
                mint_CategoryCodeID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CategoryCodeID"));
            }
        }

        [WC_DataStructure(true)]
        public string CategoryCode
        {
            get
            {
                return mstr_CategoryCode;
            }
            set
            {
                mstr_CategoryCode = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CategoryCode"));
            }
        }

        [WC_DataStructure(true)]
        public string Commitment
        {
            get
            {
                return mstr_Commitment;
            }
            set
            {
                mstr_Commitment = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Commitment"));
            }
        }

        /// <summary>
        /// Hours is a string, so its default "40" is text and any arithmetic on it needs parsing
        /// outside this class.
        /// </summary>
        [WC_DataStructure(true)]
        public string Hours
        {
            get
            {
                return mstr_Hours;
            }
            set
            {
                mstr_Hours = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Hours"));
            }
        }

        /// <summary>
        /// HowToApply, CustomRegistrationURL and Directions are separate free-text fields with
        /// empty defaults, and this class requires none of them.
        /// </summary>
        [WC_DataStructure(true)]
        public string HowToApply
        {
            get
            {
                return mstr_HowToApply;
            }
            set
            {
                mstr_HowToApply = value;
                OnPropertyChanged(new PropertyChangedEventArgs("HowToApply"));
            }
        }

        /// <summary>
        /// Stored as given, with no format check, and empty by default.
        /// </summary>
        [WC_DataStructure(true)]
        public string CustomRegistrationURL
        {
            get
            {
                return mstr_CustomRegistrationURL;
            }
            set
            {
                mstr_CustomRegistrationURL = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CustomRegistrationURL"));
            }
        }

        [WC_DataStructure(true)]
        public string Directions
        {
            get
            {
                return mstr_Directions;
            }
            set
            {
                mstr_Directions = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Directions"));
            }
        }

        /// <summary>
        /// Setting PostingStartDate does not move PostingEndDate, because the 45-day gap exists
        /// only in the defaults. Moving the start 50 days later leaves the end five days before the
        /// start unless the caller also sets it.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime PostingStartDate
        {
            get
            {
                return mdte_PostingStartDate;
            }
            set
            {
                mdte_PostingStartDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PostingStartDate"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime PostingEndDate
        {
            get
            {
                return mdte_PostingEndDate;
            }
            set
            {
                mdte_PostingEndDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PostingEndDate"));
            }
        }

        /// <summary>
        /// Accepts any int and starts at 0; nothing here sets it from other fields.
        /// </summary>
        [WC_DataStructure(true)]
        public int InvoiceNum
        {
            get
            {
                return mint_InvoiceNum;
            }
            set
            {
                mint_InvoiceNum = value;
                OnPropertyChanged(new PropertyChangedEventArgs("InvoiceNum"));
            }
        }

        /// <summary>
        /// Both flags default to false, so a new listing has HideEmployer off and stays inactive
        /// until a caller sets Active.
        /// </summary>
        [WC_DataStructure(true)]
        public bool HideEmployer
        {
            get
            {
                return mbol_HideEmployer;
            }
            set
            {
                mbol_HideEmployer = value;
                OnPropertyChanged(new PropertyChangedEventArgs("HideEmployer"));
            }
        }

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
        /// ChangedBy and ChangedDate are not touched by other setters; a caller that edits the
        /// listing must refresh them, or they keep their construction values.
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

        /// <summary>
        /// IDs start at 0 and most strings empty, so a new listing carries no links until a caller
        /// fills them.
        /// </summary>
        private int mint_JobListingID = 0;
        private int mint_ProfileID = 0;
        private int mint_EntityID = 0;
        private string mstr_PositionTitle = "";
        private int mint_NumberOfOpenings = 1;
        private string mstr_PositionType = "";
        private string mstr_Benefits = "";
        /// <summary>
        /// Each DateTime.Today here is read when the instance is built, giving midnight of that
        /// day, so listings built on different days get different defaults.
        /// </summary>
        private DateTime mdte_PositionStartDate = DateTime.Today;
        private string mstr_Duties = "";
        private string mstr_ExperienceRequired = "";
        private string mstr_WageSalary = "";
        private string mstr_WageSalaryFrequency = "";
        private int mint_CategoryCodeID = 0;
        private string mstr_CategoryCode = "";
        private string mstr_Commitment = "";
        private string mstr_Hours = "40";
        private string mstr_HowToApply = "";
        private string mstr_CustomRegistrationURL = "";
        private string mstr_Directions = "";
        private DateTime mdte_PostingStartDate = DateTime.Today;
        /// <summary>
        /// The end date is computed from today, not from mdte_PositionStartDate or
        /// mdte_PostingStartDate. A listing built on day D ends at midnight of D+45, whatever start
        /// is set afterwards.
        /// </summary>
        private DateTime mdte_PostingEndDate = DateTime.Today.AddDays(45);
        private int mint_InvoiceNum = 0;
        private bool mbol_HideEmployer = false;
        private bool mbol_Active = false;
        private string mstr_ChangedBy = "Web";
        /// <summary>
        /// Uses DateTime.Today rather than DateTime.Now, so ChangedDate holds no time of day,
        /// unlike the same field on WC_JobApplication.
        /// </summary>
        private DateTime mdte_ChangedDate = DateTime.Today;

        #endregion

    }
}
