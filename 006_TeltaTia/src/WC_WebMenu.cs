/*
 * Models one menu entry with its ids, display text, images, link target and URLs, visibility, sort
 * position, domain and master page names, plus page, entity and content ids. Unlike the other data
 * classes, every setter here stores the value and then passes the property name as a plain string
 * to an OnPropertyChanged overload instead of building a PropertyChangedEventArgs. There is no
 * child collection; ParentMenuID is a plain int stored without looking up any other entry. All
 * fields start at 0, false or the empty string.
 */
namespace TeltaTia
{
    public class WC_WebMenu : WC_DataStructureBase
    {
        #region Properties

        [WC_DataStructure(true)]
        public int MenuID
        {
            get
            {
                return this.mint_MenuID;
            }
            set
            {
                this.mint_MenuID = value;
                // The string overload depends on this literal matching the property name; a
                // mismatch is not caught by the compiler.
                this.OnPropertyChanged("MenuID");
            }
        }

        /// <summary>
        /// Starts at 0, and no check compares it with MenuID or with any other entry.
        /// </summary>
        [WC_DataStructure(true)]
        public int ParentMenuID
        {
            get
            {
                return this.mint_ParentMenuID;
            }
            set
            {
                this.mint_ParentMenuID = value;
                this.OnPropertyChanged("ParentMenuID");
            }
        }

        [WC_DataStructure(true)]
        public string MenuText
        {
            get
            {
                return this.mstr_MenuText;
            }
            set
            {
                this.mstr_MenuText = value;
                this.OnPropertyChanged("MenuText");
            }
        }

        [WC_DataStructure(true)]
        public string ImageURL
        {
            get
            {
                return this.mstr_ImageURL;
            }
            set
            {
                this.mstr_ImageURL = value;
                this.OnPropertyChanged("ImageURL");
            }
        }

        /// <summary>
        /// NavigateURL and ActualURL are independent strings; setting one does not change the
        /// other, and neither is checked as a URL.
        /// </summary>
        [WC_DataStructure(true)]
        public string NavigateURL
        {
            get
            {
                return this.mstr_NavigateURL;
            }
            set
            {
                this.mstr_NavigateURL = value;
                this.OnPropertyChanged("NavigateURL");
            }
        }

        [WC_DataStructure(true)]
        public string PopOutImageURL
        {
            get
            {
                return this.mstr_PopOutImageURL;
            }
            set
            {
                this.mstr_PopOutImageURL = value;
                this.OnPropertyChanged("PopOutImageURL");
            }
        }

        /// <summary>
        /// The property name SeperatorImageURL is also the literal passed to the notification, so
        /// renaming it means changing both.
        /// </summary>
        [WC_DataStructure(true)]
        public string SeperatorImageURL
        {
            get
            {
                return this.mstr_SeperatorImageURL;
            }
            set
            {
                this.mstr_SeperatorImageURL = value;
                this.OnPropertyChanged("SeperatorImageURL");
            }
        }

        /// <summary>
        /// Hide defaults to false, so a new entry is not hidden until a caller sets it.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Hide
        {
            get
            {
                return this.mbol_Hide;
            }
            set
            {
                this.mbol_Hide = value;
                this.OnPropertyChanged("Hide");
            }
        }

        /// <summary>
        /// Stored as an int, 0 by default; nothing in this class creates submenus from it.
        /// </summary>
        [WC_DataStructure(true)]
        public int AutoCreateSubMenusFromContentTypeID
        {
            get
            {
                return this.mint_AutoCreateSubMenusFromContentTypeID;
            }
            set
            {
                this.mint_AutoCreateSubMenusFromContentTypeID = value;
                this.OnPropertyChanged("AutoCreateSubMenusFromContentTypeID");
            }
        }

        /// <summary>
        /// This class does no sorting, and several entries may share the same index.
        /// </summary>
        [WC_DataStructure(true)]
        public int SortIndex
        {
            get
            {
                return this.mint_SortIndex;
            }
            set
            {
                this.mint_SortIndex = value;
                this.OnPropertyChanged("SortIndex");
            }
        }

        /// <summary>
        /// Free text; there is no check that it holds a valid HTML target such as _self or _blank.
        /// </summary>
        [WC_DataStructure(true)]
        public string NavigateURLTarget
        {
            get
            {
                return this.mstr_NavigateURLTarget;
            }
            set
            {
                this.mstr_NavigateURLTarget = value;
                this.OnPropertyChanged("NavigateURLTarget");
            }
        }

        [WC_DataStructure(true)]
        public string ActualURL
        {
            get
            {
                return this.mstr_ActualURL;
            }
            set
            {
                this.mstr_ActualURL = value;
                this.OnPropertyChanged("ActualURL");
            }
        }

        /// <summary>
        /// Domain, VirtualPath and ActualURL are stored separately, and no full address is
        /// assembled from them here.
        /// </summary>
        [WC_DataStructure(true)]
        public string Domain
        {
            get
            {
                return this.mstr_Domain;
            }
            set
            {
                this.mstr_Domain = value;
                this.OnPropertyChanged("Domain");
            }
        }

        /// <summary>
        /// A flag only; it is not derived from Domain or NavigateURL.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ExternalLink
        {
            get
            {
                return this.mbol_ExternalLink;
            }
            set
            {
                this.mbol_ExternalLink = value;
                this.OnPropertyChanged("ExternalLink");
            }
        }

        [WC_DataStructure(true)]
        public bool AdvancedCMS
        {
            get
            {
                return this.mbol_AdvancedCMS;
            }
            set
            {
                this.mbol_AdvancedCMS = value;
                this.OnPropertyChanged("AdvancedCMS");
            }
        }

        [WC_DataStructure(true)]
        public string VirtualPath
        {
            get
            {
                return this.mstr_VirtualPath;
            }
            set
            {
                this.mstr_VirtualPath = value;
                this.OnPropertyChanged("VirtualPath");
            }
        }

        [WC_DataStructure(true)]
        public int EntityID
        {
            get
            {
                return this.mint_EntityID;
            }
            set
            {
                this.mint_EntityID = value;
                this.OnPropertyChanged("EntityID");
            }
        }

        [WC_DataStructure(true)]
        public int PageID
        {
            get
            {
                return this.mint_PageID;
            }
            set
            {
                this.mint_PageID = value;
                this.OnPropertyChanged("PageID");
            }

        }

        /// <summary>
        /// The three master page names are independent strings with empty defaults; this class
        /// picks none over the others.
        /// </summary>
        [WC_DataStructure(true)]
        public string MasterPageThemeName
        {
            get
            {
                return this.mstr_MasterPageThemeName;
            }
            set
            {
                this.mstr_MasterPageThemeName = value;
                this.OnPropertyChanged("MasterPageThemeName");
            }

        }

  

        [WC_DataStructure(true)]
        public string MasterPageLayoutName
        {
            get
            {
                return this.mstr_MasterPageLayoutName;
            }
            set
            {
                this.mstr_MasterPageLayoutName = value;
                this.OnPropertyChanged("MasterPageLayoutName");
            }

        }

        [WC_DataStructure(true)]
        public string MasterPageCustomName
        {
            get
            {
                return this.mstr_MasterPageCustomName;
            }
            set
            {
                this.mstr_MasterPageCustomName = value;
                this.OnPropertyChanged("MasterPageCustomName");
            }

        }


        /// <summary>
        /// ContentID, PageID and EntityID are separate ints, all 0 by default, with no link
        /// enforced between them.
        /// </summary>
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
                this.OnPropertyChanged("ContentID");
            }
        }
        #endregion // Properties

        #region Private Properties
        /// <summary>
        /// Each instance begins with every id at 0, Hide, ExternalLink and AdvancedCMS false, and
        /// every string empty, so no property reads null until null is assigned.
        /// </summary>
        private int mint_MenuID = 0;
        private int mint_ParentMenuID = 0;
        private string mstr_MenuText = "";
        private string mstr_ImageURL = "";
        private string mstr_NavigateURL = "";
        private string mstr_PopOutImageURL = "";
        private string mstr_SeperatorImageURL = "";
        private bool mbol_Hide = false;
        private int mint_AutoCreateSubMenusFromContentTypeID = 0;
        private int mint_SortIndex = 0;
        private string mstr_NavigateURLTarget = "";
        private string mstr_ActualURL = "";
        private string mstr_Domain = "";
        private bool mbol_ExternalLink = false;
        private bool mbol_AdvancedCMS = false;
        private string mstr_VirtualPath = "";
        private int mint_EntityID = 0;
        private int mint_PageID = 0;
        private string mstr_MasterPageThemeName = "";
        private string mstr_MasterPageLayoutName = "";
        private string mstr_MasterPageCustomName = "";
        private int mint_ContentID = 0;
        #endregion // Private Properties

        #region Constructure(s)

        public WC_WebMenu()
        {
            
        }

        #endregion // Constructor(s)
    }
}
