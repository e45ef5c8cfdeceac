/*
 * Represents a session record whose six fields each raise a change notification through the base
 * class. A new session starts Unchanged with both dates set to the day it was constructed. The
 * first assignment through any setter switches it to Modified.
 */
using System;

namespace TeltaTia
{
    public class WC_Session : WC_DataStructureBase
    {
        #region Private Properties
        private int mint_SessionID = 0;
        private int mint_UserNum = 0;
        /// <summary>
        /// Both dates default to today. Without a snapshot, an untouched session therefore compares
        /// as changed against the 1900-01-01 fallback.
        /// </summary>
        private DateTime mdte_StartDate = System.DateTime.Today;
        private DateTime mdte_EndDate = System.DateTime.Today;
        private String mstr_ComputerName = "";
        private String mstr_OSVersion = "";
        #endregion

        public WC_Session()
        {

        }

        #region Public Properties

        /// <summary>
        /// WC_DataStructure(true) is the attribute
        /// GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges looks for.
        /// </summary>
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
                // The setter does not compare values, so assigning the same value still raises the
                // notification and marks the object Modified.
                OnPropertyChanged("SessionID");
            }
        }

        [WC_DataStructure(true)]
        public int UserNum
        {
            get
            {
                return mint_UserNum;
            }
            set
            {
                mint_UserNum = value;
                OnPropertyChanged("UserNum");
            }
        }


        [WC_DataStructure(true)]
        public DateTime StartDate
        {
            get
            {
                return mdte_StartDate;
            }
            set
            {
                mdte_StartDate = value;
                OnPropertyChanged("StartDate");
            }
        }

        [WC_DataStructure(true)]
        public DateTime EndDate
        {
            get
            {
                return mdte_EndDate;
            }
            set
            {
                mdte_EndDate = value;
                OnPropertyChanged("EndDate");
            }
        }

        [WC_DataStructure(true)]
        public String ComputerName
        {
            get
            {
                return mstr_ComputerName;
            }
            set
            {
                mstr_ComputerName = value;
                OnPropertyChanged("ComputerName");
            }
        }

        [WC_DataStructure(true)]
        public String OSVersion
        {   
            get
            {
                return mstr_OSVersion;
            }
            set
            {
                mstr_OSVersion = value;
                OnPropertyChanged("OSVersion");
            }
        }

        #endregion
    }
}
