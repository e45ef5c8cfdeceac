/*
 * Represents one activity record with ten tracked fields: two integer IDs, a date and seven
 * strings. Each setter stores the value and calls OnPropertyChanged. An instance built and then
 * filled in therefore ends up Modified unless SetCurrentObjectValuesAsObjectOriginalPropertyValues
 * runs afterwards. All ten fields carry WC_DataStructure(true), so the base class's scan of
 * persisted properties considers each one against the snapshot.
 */
using System;

namespace TeltaTia
{
    public class WC_Session_Activity : WC_DataStructureBase
    {

        #region Private Properties
        /// <summary>
        /// The integer IDs default to 0, the same as the int fallback of GetObjectDefaultValue.
        /// Without a snapshot they show as changed only once set to something else.
        /// </summary>
        private int mint_SessionActivityID = 0;
        private int mint_SessionID = 0;
        /// <summary>
        /// Defaults to the construction day. The empty-string defaults below match the string
        /// fallback, so unset strings do not count as changed when no snapshot exists.
        /// </summary>
        private DateTime mdte_ActivityDate = System.DateTime.Today;
        private String mstr_ActivityType = "";
        private String mstr_ActivityName = "";
        private String mstr_ReportPath = "";
        private String mstr_ModuleName = "";
        private String mstr_FunctionName = "";
        private String mstr_UniqueIDName = "";
        private String mstr_UniqueIDValue = "";
        #endregion

        public WC_Session_Activity()
        {

        }

        #region Public Properties

        [WC_DataStructure(true)]
        public int SessionActivityID
        {
            get
            {
                return mint_SessionActivityID;
            }
            set
            {
                mint_SessionActivityID = value;
                OnPropertyChanged("SessionActivityID");
            }
        }

        [WC_DataStructure(true)]
        public int SessionID
        {
            get
            {
                return mint_SessionID;
            }
            set
            {
                mint_SessionID = value;
                OnPropertyChanged("SessionID");
            }
        }


        [WC_DataStructure(true)]
        public DateTime ActivityDate
        {
            get
            {
                return mdte_ActivityDate;
            }
            set
            {
                // Assigning marks the object Modified even when the value is the same. The later
                // change check compares ToString forms, which include the time part, so two values
                // on the same day with different times still differ.
                mdte_ActivityDate = value;
                OnPropertyChanged("ActivityDate");
            }
        }

        [WC_DataStructure(true)]
        public String ActivityType
        {
            get
            {
                return mstr_ActivityType;
            }
            set
            {
                mstr_ActivityType = value;
                OnPropertyChanged("ActivityType");
            }
        }

        [WC_DataStructure(true)]
        public String ActivityName
        {
            get
            {
                return mstr_ActivityName;
            }
            set
            {
                mstr_ActivityName = value;
                OnPropertyChanged("ActivityName");
            }
        }


        [WC_DataStructure(true)]
        public String ReportPath
        {
            get
            {
                return mstr_ReportPath;
            }
            set
            {
                mstr_ReportPath = value;
                OnPropertyChanged("ReportPath");
            }
        }

        [WC_DataStructure(true)]
        public String ModuleName
        {
            get
            {
                return mstr_ModuleName;
            }
            set
            {
                mstr_ModuleName = value;
                OnPropertyChanged("ModuleName");
            }
        }

        [WC_DataStructure(true)]
        public String FunctionName
        {
            get
            {
                return mstr_FunctionName;
            }
            set
            {
                mstr_FunctionName = value;
                OnPropertyChanged("FunctionName");
            }
        }

        [WC_DataStructure(true)]
        public String UniqueIDName
        {
            get
            {
                return mstr_UniqueIDName;
            }
            set
            {
                mstr_UniqueIDName = value;
                OnPropertyChanged("UniqueIDName");
            }
        }

        [WC_DataStructure(true)]
        public String UniqueIDValue
        {
            get
            {
                return mstr_UniqueIDValue;
            }
            set
            {
                mstr_UniqueIDValue = value;
                OnPropertyChanged("UniqueIDValue");
            }
        }
        #endregion
    }
}
