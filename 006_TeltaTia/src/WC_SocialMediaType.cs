/*
 * Describes one kind of social network: its name, three help texts, two image paths, an entity ID,
 * an active flag, an example, a home page and a referral type. Each stored property is marked
 * WC_DataStructure(true) and raises OnPropertyChanged with its own name after its field is
 * written. Image1Local32 and Image2Local32 map the image paths to a fixed local 32 folder using
 * only the last path segment, so the image setters also announce those derived names.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections;

namespace TeltaTia
{
    [Serializable]
    public class WC_SocialMediaType : WC_DataStructureBase
    {
        private int mint_SocialMediaTypeID = 0;

        [WC_DataStructure(true)]
        public int SocialMediaTypeID
        {
            get { return mint_SocialMediaTypeID; }
            // The value is written before the notification, so handlers reading the property
            // during the event see the new ID.
            set 
            {
                mint_SocialMediaTypeID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SocialMediaTypeID"));
            }
        }

        private string mstr_Name = "";

        [WC_DataStructure(true)]
        public string Name
        {
            get { return mstr_Name; }
            set 
            {
                mstr_Name = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Name"));
            }
        }

        private string mstr_UserHelpText = "";

        [WC_DataStructure(true)]
        public string UserHelpText
        {
            get { return mstr_UserHelpText; }
            set
            {
                mstr_UserHelpText = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UserHelpText"));
            }
        }

        /// <summary>
        /// UserHelpText, IndividualHelpText and OrganizationHelpText are three independent strings;
        /// none of them falls back to another when empty.
        /// </summary>
        private string mstr_IndividualHelpText = "";

        [WC_DataStructure(true)]
        public string IndividualHelpText
        {
            get { return mstr_IndividualHelpText; }
            set 
            {
                mstr_IndividualHelpText = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("IndividualHelpText"));
            }
        }

        private string mstr_OrganizationHelpText = "";

        [WC_DataStructure(true)]
        public string OrganizationHelpText
        {
            get { return mstr_OrganizationHelpText; }
            set
            {
                mstr_OrganizationHelpText = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("OrganizationHelpText"));
            }
        }

        private string mstr_Image1 = "";

        [WC_DataStructure(true)]
        public string Image1
        {
            get { return mstr_Image1; }
            set
            {
                mstr_Image1 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Image1"));
                // Image1Local32 is derived from Image1, so without this notification bound views
                // would keep the old local path.
                this.OnPropertyChanged(new PropertyChangedEventArgs("Image1Local32"));
            }
        }

        private string mstr_Image2 = "";

        [WC_DataStructure(true)]
        public string Image2
        {
            get { return mstr_Image2; }
            set
            {
                mstr_Image2 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Image2"));
                // Kept in step with Image2 for the same reason the Image1 setter also announces
                // Image1Local32.
                this.OnPropertyChanged(new PropertyChangedEventArgs("Image2Local32"));
            }
        }

        private int mint_EntityID = 0;

        [WC_DataStructure(true)]
        public int EntityID
        {
            get { return mint_EntityID; }
            set 
            {
                mint_EntityID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("EntityID"));
            }
        }

        /// <summary>
        /// Defaults to true, unlike WC_SocialMedia.Active, so a new type is active unless it is
        /// switched off.
        /// </summary>
        private bool mbol_Active = true;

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

        private string mstr_Example = "";

        [WC_DataStructure(true)]
        public string Example
        {
            get { return mstr_Example; }
            set 
            {
                mstr_Example = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Example"));
            }
        }

        private string mstr_SocialNetworkHomePage = "";

        [WC_DataStructure(true)]
        public string SocialNetworkHomePage
        {
            get { return mstr_SocialNetworkHomePage; }
            set 
            {
                mstr_SocialNetworkHomePage = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SocialNetworkHomePage"));
            }
        }

        /// <summary>
        /// Defaults to "SN" rather than an empty string, so an unset type still carries a referral
        /// type.
        /// </summary>
        private string mstr_ReferralType = "SN";

        [WC_DataStructure(true)]
        public string ReferralType
        {
            get { return mstr_ReferralType; }
            set 
            {
                mstr_ReferralType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ReferralType"));
            }
        }

        public string Image1Local32
        {
            get 
            {
                // Returns an empty string rather than a folder path when Image1 is null or empty.
                if (!String.IsNullOrEmpty(Image1))
                {
                    ArrayList arr = new ArrayList();
                    // The split keeps empty segments, so the last element is whatever follows the
                    // final slash.
                    arr.AddRange(Image1.Split(Convert.ToChar("/")));
                    // For example, "a/b/fb.png" gives "fb.png" and a local path of
                    // "/images/socialmedia/32/fb.png". A value with no slash is used whole, and a
                    // value ending in a slash gives just the folder path.
                    string str = arr[arr.Count - 1].ToString();
                    return "/images/socialmedia/32/" + str; 
                }
                else
                { return ""; }
                
            }
        }

        public string Image2Local32
        {
            get
            {
                // Same mapping as Image1Local32, applied to Image2.
                if (!String.IsNullOrEmpty(Image2))
                {
                    ArrayList arr = new ArrayList();
                    arr.AddRange(Image2.Split(Convert.ToChar("/")));
                    string str = arr[arr.Count - 1].ToString();
                    return "/images/socialmedia/32/" + str;
                }
                else
                { return ""; }
            }
        }

    }
}
