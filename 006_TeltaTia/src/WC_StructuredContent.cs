/*
 * Models one structured content item: ids, title, description, HTML, a restriction flag and
 * message, who changed it and when, plus an author profile and a list of comments. Every setter
 * stores its value and then calls the inherited OnPropertyChanged with a PropertyChangedEventArgs
 * naming the property, with no check for an unchanged value. ProfileID and the Profile object are
 * kept in separate fields, so callers must set both to keep them consistent. Scalar fields start
 * at 0, false, the empty string or today's date, while Profile and Comment start null.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    public class WC_StructuredContent : WC_DataStructureBase
    {
        #region Enum

        /// <summary>
        /// Each member carries an explicit number, so casting the int 2 gives Listing and
        /// reordering the names would not change the values; casting an undefined number such as 5
        /// gives an unnamed value without an error.
        /// </summary>
        public enum StructuredContentType { HTML = 0, Comment = 1, Listing = 2} 
        #endregion // Enum

        #region Concrete Properties

        [WC_DataStructure(true)]
        public int ContentID
        {
            get
            {
                return this.mint_ContentID;
            }
            set
            {
                this.mint_ContentID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentID"));
            }
        }

        [WC_DataStructure(true)]
        public string ContentTitle
        {
            get
            {
                return this.mstr_ContentTitle;
            }
            set
            {
                this.mstr_ContentTitle = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentTitle"));
            }
        }

        [WC_DataStructure(true)]
        public string ContentDescr
        {
            get
            {
                return this.mstr_ContentDescr;
            }
            set
            {
                this.mstr_ContentDescr = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentDescr"));
            }
        }

        [WC_DataStructure(true)]
        public string HTML
        {
            get
            {
                return this.mstr_HTML;
            }
            set
            {
                this.mstr_HTML = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("HTML"));
            }
        }

        [WC_DataStructure(true)]
        public string ReferralType
        {
            get
            {
                return this.mstr_ReferralType;
            }
            set
            {
                this.mstr_ReferralType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ReferralType"));
            }
        }

        /// <summary>
        /// Restricted and RestrictedMessage are independent: setting the flag neither fills nor
        /// clears the message.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Restricted
        {
            get
            {
                return this.mbol_Restricted;
            }
            set
            {
                this.mbol_Restricted = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Restricted"));
            }
        }

        [WC_DataStructure(true)]
        public string ChangedBy
        {
            get
            {
                return this.mstr_ChangedBy;
            }
            set
            {
                this.mstr_ChangedBy = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
            }
        }

        /// <summary>
        /// DateChanged is a plain value the caller must update; changing any other property here
        /// does not touch it.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get
            {
                return this.mdte_DateChanged;
            }
            set
            {
                this.mdte_DateChanged = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
            }
        }

        [WC_DataStructure(true)]
        public string RestrictedMessage
        {
            get
            {
                return this.mstr_RestrictedMessage;
            }
            set
            {
                this.mstr_RestrictedMessage = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("RestrictedMessage"));
            }
        }

        [WC_DataStructure(true)]
        public int ProfileID
        {
            get
            {
                return this.mint_ProfileID;
            }
            set
            {
                this.mint_ProfileID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
            }
        }

        /// <summary>
        /// Assigning Profile does not copy its ProfileID into this item's ProfileID, nor the
        /// reverse.
        /// </summary>
        [WC_DataStructure(true)]
        public WC_StructuredContentProfile Profile
        {
            get
            {
                return this.mobj_Profile;
            }
            set
            {
                this.mobj_Profile = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Profile"));
            }
        }

        /// <summary>
        /// The list is held by reference, so adding or removing comments through it changes this
        /// item without going through the setter and raises no notification; only replacing the
        /// whole list does.
        /// </summary>
        [WC_DataStructure(true)]
        public List<WC_StructuredContentComment> Comment
        {
            get
            {
                return this.mobj_Comment;
            }
            set
            {
                this.mobj_Comment = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Comment"));
            }
        }


        #endregion // Concrete Proeprties
        #region Private Properties

        private int mint_ContentID = 0;
        private string mstr_ContentTitle = "";
        private string mstr_ContentDescr = "";
        private string mstr_HTML = "";
        private string mstr_ReferralType = "";
        private bool mbol_Restricted = false;
        private string mstr_ChangedBy = "";
        /// <summary>
        /// DateTime.Today is read as each instance is created, giving that day's local date at
        /// midnight; an item built at 15:40 gets 00:00 of the same day.
        /// </summary>
        private System.DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_RestrictedMessage = "";
        private int mint_ProfileID = 0;
        /// <summary>
        /// No initializer, so Profile is null until assigned; reading a member of it on a fresh
        /// instance throws NullReferenceException.
        /// </summary>
        private WC_StructuredContentProfile mobj_Profile;
        /// <summary>
        /// Also null until set, unlike the empty-string defaults, so code looping over Comment must
        /// check for null first.
        /// </summary>
        private List<WC_StructuredContentComment> mobj_Comment;

        #endregion // Private Properties

        #region Constructor(s)

        public WC_StructuredContent()
        {

        }

        #endregion
    }
}
