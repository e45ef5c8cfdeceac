/*
 * Models one web content item as a flat set of properties: identity and type, title and
 * description, format and file, HTML, approval, expiry and start dates, access restrictions, menu
 * and page metadata, report and SQL export settings, a notify address and a role. Every setter
 * stores the value in its backing field and then calls the inherited OnPropertyChanged with a
 * PropertyChangedEventArgs naming that property, without comparing against the old value. The
 * class has no validation or cross-field logic, so related groups such as Expires and DateExpires,
 * or Approved, ApprovedBy and ApprovedDate, stay consistent only if callers set them together.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_WebContent : WC_DataStructureBase
    {

        #region Enums

        /// <summary>
        /// All is 0 and HTML is 1; the format itself is stored in the ContentFormat string, and
        /// this class does no conversion between that string and the enum.
        /// </summary>
        public enum Format { All = 0, HTML = 1 }
        #endregion // Enums

        #region Concrete Properties
        /// <summary>
        /// ContentID is 0 until assigned; nothing here generates or checks it.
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

        /// <summary>
        /// Free text with no check against the Format names, so any string, including the empty
        /// default, is accepted.
        /// </summary>
        [WC_DataStructure(true)]
        public string ContentFormat
        {
            get
            {
                return this.mstr_ContentFormat;
            }
            set
            {
                this.mstr_ContentFormat = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentFormat"));
            }
        }

        [WC_DataStructure(true)]
        public string FileType
        {
            get
            {
                return this.mstr_FileType;
            }
            set
            {
                this.mstr_FileType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("FileType"));
            }
        }

        /// <summary>
        /// Only this numeric type id carries the WC_DataStructure attribute; the ContentType name
        /// further down is a separate string, and setting one does not update the other.
        /// </summary>
        [WC_DataStructure(true)]
        public int ContentTypeID
        {
            get
            {
                return this.mint_ContentTypeID;
            }
            set
            {
                this.mint_ContentTypeID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentTypeID"));
            }
        }

        /// <summary>
        /// ContentFile and FileType are separate strings; nothing here derives the type from the
        /// file name, so a file ending in .pdf can still carry any FileType.
        /// </summary>
        [WC_DataStructure(true)]
        public string ContentFile
        {
            get
            {
                return this.mstr_ContentFile;
            }
            set
            {
                this.mstr_ContentFile = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentFile"));
            }
        }

        /// <summary>
        /// The markup is stored verbatim; no setter here escapes or checks it.
        /// </summary>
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
        /// Only the profile id is kept; unlike the structured content item, there is no Profile
        /// object to keep in step with it.
        /// </summary>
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
        /// Expires only records the flag; DateExpires keeps its own value, today's date by default,
        /// whether or not Expires is true, so readers should check the flag before relying on the
        /// date.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Expires
        {
            get
            {
                return this.mbol_Expires;
            }
            set
            {
                this.mbol_Expires = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Expires"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateExpires
        {
            get
            {
                return this.mdte_DateExpires;
            }
            set
            {
                this.mdte_DateExpires = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateExpires"));
            }
        }

        /// <summary>
        /// Setting Approved to true leaves ApprovedBy at 0 and ApprovedDate at the creation day
        /// unless those are assigned too.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Approved
        {
            get
            {
                return this.mbol_Approved;
            }
            set
            {
                this.mbol_Approved = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Approved"));
            }
        }

        /// <summary>
        /// ApprovedBy is an int, while ChangedBy further down is a string, so the two are filled
        /// differently.
        /// </summary>
        [WC_DataStructure(true)]
        public int ApprovedBy
        {
            get
            {
                return this.mint_ApprovedBy;
            }
            set
            {
                this.mint_ApprovedBy = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ApprovedBy"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime ApprovedDate
        {
            get
            {
                return this.mdte_ApprovedDate;
            }
            set
            {
                this.mdte_ApprovedDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ApprovedDate"));
            }
        }

        /// <summary>
        /// The two restriction flags are independent bools, both false by default, so an item can
        /// have neither, either or both set.
        /// </summary>
        [WC_DataStructure(true)]
        public bool RestrictForMembersOnly
        {
            get
            {
                return this.mbol_RestrictForMembersOnly;
            }
            set
            {
                this.mbol_RestrictForMembersOnly = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("RestrictForMembersOnly"));
            }
        }

        [WC_DataStructure(true)]
        public bool RestrictForAffiliations
        {
            get
            {
                return this.mbol_RestrictForAffiliations;
            }
            set
            {
                this.mbol_RestrictForAffiliations = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("RestrictForAffiliations"));
            }
        }

        /// <summary>
        /// MenuText, MetaKeywords, MetaDescription and PageTitle are plain strings with empty
        /// defaults; no encoding is applied when they are set.
        /// </summary>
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
                this.OnPropertyChanged(new PropertyChangedEventArgs("MenuText"));
            }
        }

        [WC_DataStructure(true)]
        public string MetaKeywords
        {
            get
            {
                return this.mstr_MetaKeywords;
            }
            set
            {
                this.mstr_MetaKeywords = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MetaKeywords"));
            }
        }

        [WC_DataStructure(true)]
        public string MetaDescription
        {
            get
            {
                return this.mstr_MetaDescription;
            }
            set
            {
                this.mstr_MetaDescription = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MetaDescription"));
            }
        }

        [WC_DataStructure(true)]
        public string PageTitle
        {
            get
            {
                return this.mstr_PageTitle;
            }
            set
            {
                this.mstr_PageTitle = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("PageTitle"));
            }
        }

        /// <summary>
        /// ContentDate is independent of DateCreated and StartDate, though all three default to the
        /// same midnight date.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime ContentDate
        {
            get
            {
                return this.mdte_ContentDate;
            }
            set
            {
                this.mdte_ContentDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentDate"));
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
        /// DateCreated and DateChanged are both plain settable values; no setter here stamps
        /// DateChanged when another property changes.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get
            {
                return this.mdte_DateCreated;
            }
            set
            {
                this.mdte_DateCreated = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
            }
        }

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

        /// <summary>
        /// Only a flag; this class does not use it to choose between HTML and RestrictedMessage.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowRestrictedAsTeaser
        {
            get
            {
                return this.mbol_ShowRestrictedAsTeaser;
            }
            set
            {
                this.mbol_ShowRestrictedAsTeaser = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ShowRestrictedAsTeaser"));
            }
        }

        /// <summary>
        /// As with the SQL pair below, the flag and its export-type string are set independently,
        /// and the type string defaults to empty even when the flag is true.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ReportDirectExport
        {
            get
            {
                return this.mbol_ReportDirectExport;
            }
            set
            {
                this.mbol_ReportDirectExport = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ReportDirectExport"));
            }
        }

        [WC_DataStructure(true)]
        public string ReportDirectExportType
        {
            get
            {
                return this.mstr_ReportDirectExportType;
            }
            set
            {
                this.mstr_ReportDirectExportType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ReportDirectExportType"));
            }
        }

        /// <summary>
        /// Stored as given, with no check of the address format.
        /// </summary>
        [WC_DataStructure(true)]
        public string NotifyEmail
        {
            get
            {
                return this.mstr_NotifyEmail;
            }
            set
            {
                this.mstr_NotifyEmail = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("NotifyEmail"));
            }
        }

        [WC_DataStructure(true)]
        public bool Internal
        {
            get
            {
                return this.mbol_Internal;
            }
            set
            {
                this.mbol_Internal = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Internal"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime StartDate
        {
            get
            {
                return this.mdte_StartDate;
            }
            set
            {
                this.mdte_StartDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("StartDate"));
            }
        }

        /// <summary>
        /// Holds the SQL text as an opaque string; this class never parses or runs it.
        /// </summary>
        [WC_DataStructure(true)]
        public string SQL
        {
            get
            {
                return this.mstr_SQL;
            }
            set
            {
                this.mstr_SQL = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SQL"));
            }
        }

        [WC_DataStructure(true)]
        public string SQLDirectExportType
        {
            get
            {
                return this.mstr_SQLDirectExportType;
            }
            set
            {
                this.mstr_SQLDirectExportType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SQLDirectExportType"));
            }
        }

        /// <summary>
        /// Stored as given, so any int, including 0 and negatives, is accepted.
        /// </summary>
        [WC_DataStructure(true)]
        public int RoleID
        {
            get
            {
                return this.mint_RoleID;
            }
            set
            {
                this.mint_RoleID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("RoleID"));
            }
        }

        /// <summary>
        /// ContentType, URL and HTMLImageTag are the only properties here without the
        /// WC_DataStructure attribute, though their setters still raise the change notification.
        /// </summary>
        public string ContentType
        {
            get
            {
                return this.mstr_ContentType;
            }
            set
            {
                this.mstr_ContentType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentType"));
            }
        }

        /// <summary>
        /// Not derived from ContentFile or any other field; it holds whatever was last assigned.
        /// </summary>
        public string URL
        {
            get
            {
                return this.mstr_URL;
            }
            set
            {
                this.mstr_URL = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("URL"));
            }
        }

        /// <summary>
        /// Holds ready-made markup as a string; it is not built from URL or ContentFile here.
        /// </summary>
        public string HTMLImageTag
        {
            get
            {
                return this.mstr_HTMLImageTag;
            }
            set
            {
                this.mstr_HTMLImageTag = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("HTMLImageTag"));
            }
        }
        #endregion

        #region Private Properties

        /// <summary>
        /// Ints start at 0, bools at false and strings at the empty string, so no scalar property
        /// returns null on a fresh instance.
        /// </summary>
        private int mint_ContentID = 0;
        private string mstr_ContentTitle = "";
        private string mstr_ContentDescr = "";
        private string mstr_ContentFormat = "";
        private string mstr_FileType = "";
        private int mint_ContentTypeID = 0;
        private string mstr_ContentFile = "";
        private string mstr_HTML = "";
        private string mstr_ReferralType = "";
        private int mint_ProfileID = 0;
        private bool mbol_Expires = false;
        /// <summary>
        /// DateExpires, ApprovedDate, ContentDate, DateCreated, DateChanged and StartDate all start
        /// at DateTime.Today read at construction, so for an object built on one day they hold that
        /// date at 00:00.
        /// </summary>
        private DateTime mdte_DateExpires = DateTime.Today;
        private bool mbol_Approved = false;
        private int mint_ApprovedBy = 0;
        private DateTime mdte_ApprovedDate = DateTime.Today;
        private bool mbol_RestrictForMembersOnly = false;
        private bool mbol_RestrictForAffiliations = false;
        private string mstr_MenuText = "";
        private string mstr_MetaKeywords = "";
        private string mstr_MetaDescription = "";
        private string mstr_PageTitle = "";
        private DateTime mdte_ContentDate = DateTime.Today;
        private string mstr_ChangedBy = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_RestrictedMessage = "";
        private bool mbol_ShowRestrictedAsTeaser = false;
        private bool mbol_ReportDirectExport = false;
        private string mstr_ReportDirectExportType = "";
        private string mstr_NotifyEmail = "";
        private bool mbol_Internal = false;
        private DateTime mdte_StartDate = DateTime.Today;
        private string mstr_SQL = "";
        private string mstr_SQLDirectExportType = "";
        private int mint_RoleID = 0;
        private string mstr_ContentType = "";
        private string mstr_URL = "";
        private string mstr_HTMLImageTag = "";

        #endregion

        #region Constructor(s)

        public WC_WebContent()
        {

        }

        #endregion
    }
}
