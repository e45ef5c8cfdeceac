/*
 * Holds one report's metadata as properties that raise change notifications, together with its
 * category tags. The tags live in the Tags list of WC_ReportMetaCategoryTag objects. TagsText is a
 * comma-separated view of that same list: reading it joins each Tag, and writing it clears the
 * list and rebuilds it. Each rebuilt tag copies the current ReportID, so ReportID should be set
 * before TagsText. Each setter stores its value and then raises OnPropertyChanged with its own
 * property name.
 */
namespace TeltaTia
{
    using System;
    using System.Collections.Generic;

    public class WC_ReportMeta : WC_DataStructureBase
    {
        private int mint_ReportID = 0;
        [WC_DataStructure(true)]
        public int ReportID
        {
            get
            {
                return mint_ReportID;
            }
            set
            {
                mint_ReportID = value;
                OnPropertyChanged("ReportID");
            }
        }
        private string mstr_Title = "";
        [WC_DataStructure(true)]
        public string Title
        {
            get
            {
                return mstr_Title;
            }
            set
            {
                mstr_Title = value;
                OnPropertyChanged("Title");
            }
        }
        private string mstr_Descr = "";
        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return mstr_Descr;
            }
            set
            {
                mstr_Descr = value;
                OnPropertyChanged("Descr");
            }
        }
        private string mstr_Notes = "";
        [WC_DataStructure(true)]
        public string Notes
        {
            get
            {
                return mstr_Notes;
            }
            set
            {
                mstr_Notes = value;
                OnPropertyChanged("Notes");
            }
        }
        private string mstr_FileName = "";
        [WC_DataStructure(true)]
        public string FileName
        {
            get
            {
                return mstr_FileName;
            }
            set
            {
                mstr_FileName = value;
                OnPropertyChanged("FileName");
            }
        }
        /// <summary>
        /// Defaults to midnight of the local day the instance is created.
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get
            {
                return mdte_DateChanged;
            }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged("DateChanged");
            }
        }
        private string mstr_ChangedBy = "";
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
                OnPropertyChanged("ChangedBy");
            }
        }
        private string mstr_LocationURL = "";
        [WC_DataStructure(true)]
        public string LocationURL
        {
            get
            {
                return mstr_LocationURL;
            }
            set
            {
                mstr_LocationURL = value;
                OnPropertyChanged("LocationURL");
            }
        }
        private string mstr_HelpLink = "";
        [WC_DataStructure(true)]
        public string HelpLink
        {
            get
            {
                return mstr_HelpLink;
            }
            set
            {
                mstr_HelpLink = value;
                OnPropertyChanged("HelpLink");
            }
        }
        private string mstr_ThumbnailURL = "";
        [WC_DataStructure(true)]
        public string ThumbnailURL
        {
            get
            {
                return mstr_ThumbnailURL;
            }
            set
            {
                mstr_ThumbnailURL = value;
                OnPropertyChanged("ThumbnailURL");
            }
        }
        private string mstr_IconURL = "";
        [WC_DataStructure(true)]
        public string IconURL
        {
            get
            {
                return mstr_IconURL;
            }
            set
            {
                mstr_IconURL = value;
                OnPropertyChanged("IconURL");
            }
        }
        private bool mbol_TopReport = false;
        [WC_DataStructure(true)]
        public bool TopReport
        {
            get
            {
                return mbol_TopReport;
            }
            set
            {
                mbol_TopReport = value;
                OnPropertyChanged("TopReport");
            }
        }
        private bool mbol_ShowMetaData = false;
        [WC_DataStructure(true)]
        public bool ShowMetaData
        {
            get
            {
                return mbol_ShowMetaData;
            }
            set
            {
                mbol_ShowMetaData = value;
                OnPropertyChanged("ShowMetaData");
            }
        }
        private string mstr_SortPrefix = "";
        [WC_DataStructure(true)]
        public string SortPrefix
        {
            get
            {
                return mstr_SortPrefix;
            }
            set
            {
                mstr_SortPrefix = value;
                OnPropertyChanged("SortPrefix");
            }
        }
        private string mstr_CurrentMenuText = "";
        [WC_DataStructure(true)]
        public string CurrentMenuText
        {
            get
            {
                return mstr_CurrentMenuText;
            }
            set
            {
                mstr_CurrentMenuText = value;
                OnPropertyChanged("CurrentMenuText");
            }
        }
        private string mstr_CodeMenuName = "";
        [WC_DataStructure(true)]
        public string CodeMenuName
        {
            get
            {
                return mstr_CodeMenuName;
            }
            set
            {
                mstr_CodeMenuName = value;
                OnPropertyChanged("CodeMenuName");
            }
        }
        /// <summary>
        /// Starts as an empty list. If a caller assigns null, TagsText throws on read or write. The
        /// TagsText setter clears and refills whatever list is held here in place, so a list passed
        /// in from elsewhere changes too.
        /// </summary>
        private List<WC_ReportMetaCategoryTag> mobj_Tags = new List<WC_ReportMetaCategoryTag>();
        public List<WC_ReportMetaCategoryTag> Tags
        {
            get
            {
                return mobj_Tags;
            }
            set
            {
                mobj_Tags = value;
                OnPropertyChanged("Tags");
            }
        }
        /// <summary>
        /// Joins tags with ", ", so tags "a" and "b" give "a, b", and no tags give "". The check
        /// trims only the text built so far. While that text is blank, each tag replaces it instead
        /// of being appended: tags "" and "b" give "b", and tags " " and "c" give "c".
        /// </summary>
        public string TagsText
        {
            get
            {
                string strRetVal = "";

                foreach (WC_ReportMetaCategoryTag objTag in Tags)
                {
                    if (string.IsNullOrEmpty(strRetVal.Trim()))
                    {
                        strRetVal = objTag.Tag;
                    }
                    else
                    {
                        strRetVal = strRetVal + ", " + objTag.Tag;
                    }
                }

                return strRetVal;
            }
            // Splits on commas without trimming, so "a, b" yields the tags "a" and " b", and
            // reading that back gives "a,  b" with a doubled space. An empty string yields one tag
            // whose Tag is empty, and null throws.
            set
            {
                Tags.Clear();
                foreach (string strTag in value.Split(",".ToCharArray()))
                {

                    WC_ReportMetaCategoryTag objTag = new WC_ReportMetaCategoryTag();
                    objTag.Tag = strTag;
                    objTag.ReportID = ReportID;
                    // Each new tag gets a ReportTagID of 0 and the ReportID the report has at this
                    // moment.
                    objTag.ReportTagID = 0;

                    Tags.Add(objTag);
                }

                // Only TagsText is notified here. Listeners on Tags get no notification, although
                // the list's contents changed.
                OnPropertyChanged("TagsText");
            }
        }
        private bool mbol_HideForSyvaTixCore = false;
        [WC_DataStructure(true)]
        public bool HideForSyvaTixCore
        {
            get
            {
                return mbol_HideForSyvaTixCore;
            }
            set
            {
                mbol_HideForSyvaTixCore = value;
                OnPropertyChanged("HideForSyvaTixCore");
            }
        }
        /// <summary>
        /// Like Tags, carries no WC_DataStructure attribute, unlike the other scalar properties of
        /// this class.
        /// </summary>
        private bool mbol_IsCustomReport = false;
        public bool IsCustomReport
        {
            get
            {
                return mbol_IsCustomReport;
            }
            set
            {
                mbol_IsCustomReport = value;
                OnPropertyChanged("IsCustomReport");
            }
        }
    }
}
