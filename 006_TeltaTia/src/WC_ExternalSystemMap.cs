/*
 * Links one internal record to an identifier in an external system. WCID and WCIDType identify the
 * internal record, and ExternalID and ExternalIDType identify the external one. The type
 * properties are plain integers whose meanings come from the two nested enums. Setters store and
 * report each change by name. The two Display properties turn the stored integers back into enum
 * member names.
 */
using System;

namespace TeltaTia
{
    public class WC_ExternalSystemMap : WC_DataStructureBase
    {
        private Int32 mint_ID = 0;
        private Int32 mint_WCID = 0;
        /// <summary>
        /// ExternalID is a string while WCID is an integer, so keys from the external side are held
        /// without numeric conversion.
        /// </summary>
        private String mstr_ExternalID = "";
        private Int32 mint_WCIDType = 0;
        private Int32 mint_ExternalIDType = 0;
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private String mstr_ChangedBy = "";

        /// <summary>
        /// Members take the default values 0 to 3 in declaration order. WCIDTypeDisplay uses these
        /// values to map stored integers back to names.
        /// </summary>
        public enum WCIDTypeEnum
        {
            Profile,
            Event,
            EventSignUp,
            EventAttendee
        }

        public enum ExternalIDTypeEnum
        {
            CVentContact,
            CVentEvent,
            CVentRegistration,
            CVentGuest
        }

        // * * * 
        // Object Properties 
        // * * * 
        [WC_DataStructure(true)]
        public Int32 ID
        {
            get { return mint_ID; }
            set { 
                mint_ID = value;
                OnPropertyChanged("ID");
            }
        }

        [WC_DataStructure(true)]
        public Int32 WCID
        {
            get { return mint_WCID; }
            set { 
                mint_WCID = value;
                OnPropertyChanged("WCID");
            }
        }

        [WC_DataStructure(true)]
        public String ExternalID
        {
            get { return mstr_ExternalID; }
            set
            {
                mstr_ExternalID = value;
                OnPropertyChanged("ExternalID");
            }
        }

        [WC_DataStructure(true)]
        public Int32 WCIDType
        {
            get { return mint_WCIDType; }
            set
            {
                mint_WCIDType = value;
                OnPropertyChanged("WCIDType");
            }
        }

        [WC_DataStructure(true)]
        public Int32 ExternalIDType {
            get { return mint_ExternalIDType; }
            set { 
                mint_ExternalIDType = value;
                OnPropertyChanged("ExternalIDType");
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged("DateCreated");
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateChanged {
            get { return mdte_DateChanged; }
            set { 
                mdte_DateChanged = value;
                OnPropertyChanged("DateChanged");
            }
        }

        [WC_DataStructure(true)]
        public String ChangedBy {
            get { return mstr_ChangedBy; }
            set { 
                mstr_ChangedBy = value;
                OnPropertyChanged("ChangedBy");
            }
        }

        // * * * 
        // Additional Properties 
        // * * * 

        public String WCIDTypeDisplay {
            get {
                // Enum.GetName finds the member whose value equals WCIDType: 1 gives "Event" and 3
                // gives "EventAttendee". A value with no member, such as 7, gives null.
                return Enum.GetName(typeof(WCIDTypeEnum), WCIDType);
            }
        }

        public String ExternalIDTypeDisplay {
            get {
                // Same lookup against ExternalIDTypeEnum: values 0 to 3 give the member names in
                // declaration order, and an unmatched value gives null.
                return Enum.GetName(typeof(ExternalIDTypeEnum), ExternalIDType);
            }
        }





    }
}
