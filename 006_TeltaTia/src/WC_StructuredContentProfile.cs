/*
 * Models a profile with an int ID, a display name, two flags and a list of
 * WC_SocialMedia_Optimized entries. Each setter stores the value and then calls the inherited
 * OnPropertyChanged with a PropertyChangedEventArgs naming the property. Instances of this class
 * are what the Profile properties of structured content items and comments hold.
 */
using System.Collections.Generic;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_StructuredContentProfile : WC_DataStructureBase
    {

        #region Concrete Proeprties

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

        [WC_DataStructure(true)]
        public string DisplayName
        {
            get
            {
                return this.mstr_DisplayName;
            }
            set
            {
                this.mstr_DisplayName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DisplayName"));
            }
        }

        /// <summary>
        /// OrgInd defaults to true, so a newly built profile reports true here until a caller sets
        /// false explicitly.
        /// </summary>
        [WC_DataStructure(true)]
        public bool OrgInd
        {
            get
            {
                return this.mbol_OrgInd;
            }
            set
            {
                this.mbol_OrgInd = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("OrgInd"));
            }
        }

        /// <summary>
        /// Member also starts true, the opposite of the false defaults used for the bool flags in
        /// the content classes.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Member
        {
            get
            {
                return this.mbol_Member;
            }
            set
            {
                this.mbol_Member = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Member"));
            }
        }

        /// <summary>
        /// Edits through the returned list, such as Add, bypass this setter and raise no
        /// notification; only replacing the whole list does.
        /// </summary>
        [WC_DataStructure(true)]
        public List<WC_SocialMedia_Optimized> SocialMedia
        {
            get
            {
                return this.mobj_SocialMedia;
            }
            set
            {
                this.mobj_SocialMedia = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SocialMedia"));
            }
        }
        #endregion // Concrete Properties

        #region Private Properties

        private string mstr_DisplayName = "";
        private bool mbol_OrgInd = true;
        private bool mbol_Member = true;
        private int mint_ProfileID = 0;
        /// <summary>
        /// No initializer, so SocialMedia is null on a new instance and must be checked or assigned
        /// before use.
        /// </summary>
        private List<WC_SocialMedia_Optimized> mobj_SocialMedia;
        #endregion // Private Properties

        #region Constructor(s)

        public WC_StructuredContentProfile()
        {

        }

        #endregion
    }
}
