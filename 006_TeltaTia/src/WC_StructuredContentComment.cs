/*
 * Models one comment: its HTML text, the author's ProfileID and Profile object, and a Comment list
 * of the same type, which lets comments nest into a reply tree of any depth. Each setter stores
 * the value and then calls the inherited OnPropertyChanged with a PropertyChangedEventArgs naming
 * the property.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
    public class WC_StructuredContentComment : WC_DataStructureBase
    {
        #region Concrete Properties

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
        /// As in the content item, Profile and ProfileID are separate fields and setting one leaves
        /// the other unchanged.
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
        /// Every nested comment can carry its own list, so walking the tree needs recursion or a
        /// stack, and both this list and any child's list may be null.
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

        #endregion // Concrete Properties

        #region Private Properties

        private string mstr_HTML = "";
        /// <summary>
        /// Initialized with DateTime.Now, which includes the time of day, unlike the DateTime.Today
        /// defaults in the content classes.
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Now;
        private int mint_ProfileID = 0;
        /// <summary>
        /// Profile and the Comment list start null, while ProfileID starts at 0.
        /// </summary>
        private WC_StructuredContentProfile mobj_Profile;
        private List<WC_StructuredContentComment> mobj_Comment;
        #endregion // Private Proeprties

        #region Constructor(s)

        public WC_StructuredContentComment()
        {

        }

        #endregion // Constructor(s)
    }
}
