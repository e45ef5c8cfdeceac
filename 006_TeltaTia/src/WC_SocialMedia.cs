/*
 * Describes one social media account, with its URL, API key, account ID and two user images, tied
 * to a social media type and to a profile, listing, affiliate or event by integer ID, plus
 * creation and update audit fields. Every property is marked WC_DataStructure(true), and every
 * setter stores the new value and then raises OnPropertyChanged with the property's own name. The
 * defaults are zero IDs, empty strings, today's date and an inactive record.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    [Serializable]
    public class WC_SocialMedia : WC_DataStructureBase
    {
        /// <summary>
        /// Zero is the unassigned default, and the other integer IDs below follow the same pattern.
        /// </summary>
        private int mint_SocialMediaID = 0;

        [WC_DataStructure(true)]
        public int SocialMediaID
        {
            get { return mint_SocialMediaID; }
            set
            {
                // The field is written before the notification, so handlers that read
                // SocialMediaID back during the event see the new value.
                mint_SocialMediaID = value;
                // The name passed here must match the property name exactly; renaming the property
                // without updating this string leaves listeners that match by name unnotified.
                this.OnPropertyChanged(new PropertyChangedEventArgs("SocialMediaID"));
            }
        }

        /// <summary>
        /// This ID is stored independently of the SocialMediaType object below: setting one does
        /// not update the other, so callers keep them consistent.
        /// </summary>
        private int mint_SocialMediaTypeID = 0;

        [WC_DataStructure(true)]
        public int SocialMediaTypeID
        {
            get { return mint_SocialMediaTypeID; }
            set
            {
                mint_SocialMediaTypeID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SocialMediaTypeID"));
            }
        }

        private int mint_ProfileID = 0;

        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
            }
        }

        /// <summary>
        /// ProfileID, ListingID, AffID and EventID are separate fields, and nothing in this class
        /// requires exactly one of them to be set.
        /// </summary>
        private int mint_ListingID = 0;

        [WC_DataStructure(true)]
        public int ListingID
        {
            get { return mint_ListingID; }
            set
            {
                mint_ListingID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ListingID"));
            }
        }

        private int mint_AffID = 0;

        [WC_DataStructure(true)]
        public int AffID
        {
            get { return mint_AffID; }
            set 
            {
                mint_AffID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AffID"));
            }
        }

        private int mint_EventID = 0;

        [WC_DataStructure(true)]
        public int EventID
        {
            get { return mint_EventID; }
            set 
            {
                mint_EventID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("EventID"));
            }
        }

        private string mstr_URL = "";

        [WC_DataStructure(true)]
        public string URL
        {
            get { return mstr_URL; }
            set 
            {
                mstr_URL = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("URL"));
            }
        }

        /// <summary>
        /// Stored and raised like any other string property; the notification carries only the
        /// property name, not the value.
        /// </summary>
        private string mstr_ApiKey = "";

        [WC_DataStructure(true)]
        public string ApiKey
        {
            get { return mstr_ApiKey; }
            set 
            {
                mstr_ApiKey = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ApiKey"));
            }
        }

        private string mstr_AccountID = "";

        [WC_DataStructure(true)]
        public string AccountID
        {
            get { return mstr_AccountID; }
            set 
            {
                mstr_AccountID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AccountID"));
            }
        }

        private string mstr_UserImage1 = "";

        [WC_DataStructure(true)]
        public string UserImage1
        {
            get { return mstr_UserImage1; }
            set 
            {
                mstr_UserImage1 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UserImage1"));
            }
        }

        private string mstr_UserImage2 = "";

        [WC_DataStructure(true)]
        public string UserImage2
        {
            get { return mstr_UserImage2; }
            set 
            {
                mstr_UserImage2 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UserImage2"));
            }
        }

        /// <summary>
        /// DateTime.Today has no time part, so a new record's dates are midnight of the local date
        /// on which the object was constructed.
        /// </summary>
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
        /// Not updated automatically when other properties change; callers must set it along with
        /// UpdatedBy.
        /// </summary>
        private DateTime mdte_DateUpdated = DateTime.Today;

        [WC_DataStructure(true)]
        public DateTime DateUpdated
        {
            get { return mdte_DateUpdated; }
            set 
            {
                mdte_DateUpdated = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateUpdated"));
            }
        }

        private string mstr_AddedBy = "";

        [WC_DataStructure(true)]
        public string AddedBy
        {
            get { return mstr_AddedBy; }
            set 
            {
                mstr_AddedBy = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AddedBy"));
            }
        }

        private string mstr_UpdatedBy = "";

        [WC_DataStructure(true)]
        public string UpdatedBy
        {
            get { return mstr_UpdatedBy; }
            set 
            {
                mstr_UpdatedBy = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UpdatedBy"));
            }
        }

        /// <summary>
        /// Defaults to false, so a newly created record is inactive until it is explicitly switched
        /// on; WC_SocialMediaType defaults its own Active to true.
        /// </summary>
        private bool mbol_Active = false;

        [WC_DataStructure(true)]
        public bool Active
        {
            get { return mbol_Active; }
            set 
            {
                mbol_Active = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Active"));
            }
        }

        /// <summary>
        /// Null until it is assigned, so code reading members through it must handle a record whose
        /// type object has not been loaded.
        /// </summary>
        private WC_SocialMediaType mobj_SocialMediaType;

        [WC_DataStructure(true)]
        public WC_SocialMediaType SocialMediaType
        {
            get { return mobj_SocialMediaType; }
            set 
            {
                mobj_SocialMediaType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SocialMediaType"));
            }
        }

    }
}
