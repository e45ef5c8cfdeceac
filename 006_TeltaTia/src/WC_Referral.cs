/*
 * Holds one referral record as a set of properties and converts its type between three forms: a
 * short code string, the SystemReferralType enum and display text. Each property setter stores the
 * value and then raises OnPropertyChanged from WC_DataStructureBase, passing the property's name.
 * The code string in ReferralType is the only stored form of the type. ReferralTypeEnum reads and
 * writes through it with the static GetReferralTypeEnum and GetReferralType. ReferralsToShow
 * derives a count from ReferralCount, BotCount and IncludeBots.
 */
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// Fields start at 0, the empty string, false or DateTime.Today, so a new instance holds no
    /// null strings unless a caller assigns one.
    /// </summary>
    public class WC_Referral : WC_DataStructureBase
    {
        /// <summary>
        /// Codes for these values come from GetReferralType. MapReferral and MapDirectionsDisplayed
        /// both map to "M", and None and Unknown both map to the empty string, so each pair
        /// collapses into one value once stored. Adding a member means adding a case to all three
        /// switches below.
        /// </summary>
        public enum SystemReferralType
        {
            BannerAdClick,
            BannerAdDisplay,
            BusinessConnectDetailView,
            BusinessConnectRequestListingView,
            CouponDetailView,
            CouponListView,
            DirectoryDisplay,
            DailyVacancyReferral,
            EmailSent,
            EventDetailDisplayed,
            EventReminderSet,
            EventRegistrationSubmitted,
            EventRegistrationViewed,
            FrontDeskReferral,
            MembersOnlyLogin,
            MapReferral,
            MapDirectionsDisplayed,
            NewsDisplay,
            SponsorImageClick,
            SponsorImageDisplay,
            SponsorMessageDisplay,
            WebsiteRedirect,
            WebContentDisplay,
            ListingDetailsDisplayView,
            ListingDetailWebsiteClick,
            ListingDetailEmailSubmit,
            /// <summary>
            /// Paired with the empty code in both directions: GetReferralType gives "" for it, and
            /// GetReferralTypeEnum maps "" back to None, as well as any input that is all
            /// whitespace.
            /// </summary>
            None,
            /// <summary>
            /// No code maps to this value. GetReferralTypeEnum returns it for any nonempty code
            /// missing from its switch, such as "LV" or "XY", and GetReferralType turns it into the
            /// empty string, which reads back as None.
            /// </summary>
            Unknown
        }

        private int mint_ReferralID = 0;
        [WC_DataStructure(true)]
        public int ReferralID
        {
            get
            {
                return mint_ReferralID;
            }
            set
            {
                mint_ReferralID = value;
                // Setters in this class raise the notification after the field is written, so a
                // handler reading the property sees the new value. The notification is raised even
                // when the assigned value equals the old one.
                OnPropertyChanged("ReferralID");
            }
        }
        /// <summary>
        /// Holds the short type code, for example "AC" for BannerAdClick. ReferralTypeEnum is
        /// recomputed from this string on every read.
        /// </summary>
        private string mstr_ReferralType = "";
        [WC_DataStructure(true)]
        public string ReferralType
        {
            get
            {
                return mstr_ReferralType;
            }
            set
            {
                mstr_ReferralType = value;
                OnPropertyChanged("ReferralType");
                // A second notification is raised for ReferralTypeDescription, but this setter
                // does not write that property's field. The description changes only through its
                // own setter.
                OnPropertyChanged("ReferralTypeDescription");
            }
        }
        private int mint_ProfileID = 0;
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get
            {
                return mint_ProfileID;
            }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged("ProfileID");
            }
        }
        /// <summary>
        /// This date and the first and last date-times below default to midnight of the local day
        /// the instance is created. An unset value therefore looks the same as a real referral on
        /// that day.
        /// </summary>
        private DateTime mdte_ReferralDate = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime ReferralDate
        {
            get
            {
                return mdte_ReferralDate;
            }
            set
            {
                mdte_ReferralDate = value;
                OnPropertyChanged("ReferralDate");
            }
        }
        private DateTime mdte_FirstReferralDateTime = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime FirstReferralDateTime
        {
            get
            {
                return mdte_FirstReferralDateTime;
            }
            set
            {
                mdte_FirstReferralDateTime = value;
                OnPropertyChanged("FirstReferralDateTime");
            }
        }
        private DateTime mdte_LastReferralDateTime = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime LastReferralDateTime
        {
            get
            {
                return mdte_LastReferralDateTime;
            }
            set
            {
                mdte_LastReferralDateTime = value;
                OnPropertyChanged("LastReferralDateTime");
            }
        }
        /// <summary>
        /// ReferralsToShow starts from this total and subtracts BotCount when IncludeBots is false.
        /// </summary>
        private int mint_ReferralCount = 0;
        [WC_DataStructure(true)]
        public int ReferralCount
        {
            get
            {
                return mint_ReferralCount;
            }
            set
            {
                mint_ReferralCount = value;
                OnPropertyChanged("ReferralCount");
            }
        }
        /// <summary>
        /// This and the other id properties default to 0, and nothing in this class checks them or
        /// ties them to ReferralType.
        /// </summary>
        private int mint_ContentID = 0;
        [WC_DataStructure(true)]
        public int ContentID
        {
            get
            {
                return mint_ContentID;
            }
            set
            {
                mint_ContentID = value;
                OnPropertyChanged("ContentID");
            }
        }
        private int mint_ListingID = 0;
        [WC_DataStructure(true)]
        public int ListingID
        {
            get
            {
                return mint_ListingID;
            }
            set
            {
                mint_ListingID = value;
                OnPropertyChanged("ListingID");
            }
        }
        private int mint_CouponID = 0;
        [WC_DataStructure(true)]
        public int CouponID
        {
            get
            {
                return mint_CouponID;
            }
            set
            {
                mint_CouponID = value;
                OnPropertyChanged("CouponID");
            }
        }
        private int mint_BCRequestID = 0;
        [WC_DataStructure(true)]
        public int BCRequestID
        {
            get
            {
                return mint_BCRequestID;
            }
            set
            {
                mint_BCRequestID = value;
                OnPropertyChanged("BCRequestID");
            }
        }
        private int mint_InquiryID = 0;
        [WC_DataStructure(true)]
        public int InquiryID
        {
            get
            {
                return mint_InquiryID;
            }
            set
            {
                mint_InquiryID = value;
                OnPropertyChanged("InquiryID");
            }
        }
        private int mint_EventID = 0;
        [WC_DataStructure(true)]
        public int EventID
        {
            get
            {
                return mint_EventID;
            }
            set
            {
                mint_EventID = value;
                OnPropertyChanged("EventID");
            }
        }
        private bool mbol_OKToShare = false;
        [WC_DataStructure(true)]
        public bool OKToShare
        {
            get
            {
                return mbol_OKToShare;
            }
            set
            {
                mbol_OKToShare = value;
                OnPropertyChanged("OKToShare");
            }
        }
        private bool mbol_MembersOnly = false;
        [WC_DataStructure(true)]
        public bool MembersOnly
        {
            get
            {
                return mbol_MembersOnly;
            }
            set
            {
                mbol_MembersOnly = value;
                OnPropertyChanged("MembersOnly");
            }
        }
        private string mstr_ReferralNotes = "";
        [WC_DataStructure(true)]
        public string ReferralNotes
        {
            get
            {
                return mstr_ReferralNotes;
            }
            set
            {
                mstr_ReferralNotes = value;
                OnPropertyChanged("ReferralNotes");
            }
        }
        private string mstr_UserName = "";
        [WC_DataStructure(true)]
        public string UserName
        {
            get
            {
                return mstr_UserName;
            }
            set
            {
                mstr_UserName = value;
                OnPropertyChanged("UserName");
            }
        }
        private string mstr_PageName = "";
        [WC_DataStructure(true)]
        public string PageName
        {
            get
            {
                return mstr_PageName;
            }
            set
            {
                mstr_PageName = value;
                OnPropertyChanged("PageName");
            }
        }
        private string mstr_ControlName = "";
        [WC_DataStructure(true)]
        public string ControlName
        {
            get
            {
                return mstr_ControlName;
            }
            set
            {
                mstr_ControlName = value;
                OnPropertyChanged("ControlName");
            }
        }
        private int mint_WebInputResponseID = 0;
        [WC_DataStructure(true)]
        public int WebInputResponseID
        {
            get
            {
                return mint_WebInputResponseID;
            }
            set
            {
                mint_WebInputResponseID = value;
                OnPropertyChanged("WebInputResponseID");
            }
        }
        private int mint_EntityID = 0;
        [WC_DataStructure(true)]
        public int EntityID
        {
            get
            {
                return mint_EntityID;
            }
            set
            {
                mint_EntityID = value;
                OnPropertyChanged("EntityID");
            }
        }
        private int mint_BannerID = 0;
        [WC_DataStructure(true)]
        public int BannerID
        {
            get
            {
                return mint_BannerID;
            }
            set
            {
                mint_BannerID = value;
                OnPropertyChanged("BannerID");
            }
        }
        /// <summary>
        /// Nothing here checks it against ReferralCount; ReferralsToShow subtracts it as it stands.
        /// </summary>
        private int mint_BotCount = 0;
        [WC_DataStructure(true)]
        public int BotCount
        {
            get
            {
                return mint_BotCount;
            }
            set
            {
                mint_BotCount = value;
                OnPropertyChanged("BotCount");
            }
        }
        private string mstr_URL = "";
        [WC_DataStructure(true)]
        public string URL
        {
            get
            {
                return mstr_URL;
            }
            set
            {
                mstr_URL = value;
                OnPropertyChanged("URL");
            }
        }

        private string mstr_RefURL = "";
        [WC_DataStructure(true)]
        public string RefURL
        {
            get
            {
                return mstr_RefURL;
            }
            set
            {
                mstr_RefURL = value;
                OnPropertyChanged("RefURL");
            }
        }

        /// <summary>
        /// Unlike the properties above, it has no WC_DataStructure attribute and is set
        /// independently of ReferralType. GetSystemReferralTypeDescription(ReferralType) gives the
        /// text that matches the current code.
        /// </summary>
        private string mstr_ReferralTypeDescription = "";
        public string ReferralTypeDescription
        {
            get
            {
                return mstr_ReferralTypeDescription;
            }
            set
            {
                mstr_ReferralTypeDescription = value;
                OnPropertyChanged("ReferralTypeDescription");
            }
        }

        private SystemReferralType mobj_ReferralTypeEnum;

        /// <summary>
        /// Each read strips single quotes from ReferralType and decodes the result, so a stored
        /// "'AC'" still reads as BannerAdClick. Round trips lose information where codes are
        /// shared. Setting MapDirectionsDisplayed stores "M" and reads back MapReferral, and
        /// setting Unknown stores "" and reads back None. ReferralType must not be null when this
        /// is read, because Replace is called on it.
        /// </summary>
        public SystemReferralType ReferralTypeEnum
        {
            get
            {
                return GetReferralTypeEnum(ReferralType.Replace("'", ""));
            }
            set
            {
                mobj_ReferralTypeEnum = value;
                // Assigning through ReferralType rather than its field raises the ReferralType and
                // ReferralTypeDescription notifications. No ReferralTypeEnum notification is
                // raised.
                ReferralType = GetReferralType(value);
            }
        }

        /// <summary>
        /// Defaults to true, so ReferralsToShow returns the full ReferralCount until a caller turns
        /// bots off. Its setter raises no change notification, and neither does ReferralsToShow.
        /// </summary>
        private bool mbol_IncludeBots = true;
        public bool IncludeBots
        {
            get
            {
                return mbol_IncludeBots;
            }
            set
            {
                mbol_IncludeBots = value;
            }
        }

        /// <summary>
        /// With bots excluded the result is ReferralCount minus BotCount; for example, 10 and 3
        /// give 7. There is no lower bound, so a BotCount of 5 against a ReferralCount of 2 gives
        /// -3. With IncludeBots true, BotCount is ignored.
        /// </summary>
        public int ReferralsToShow
        {
            get
            {
                int intReferralsToShow = 0;

                if (IncludeBots == false)
                {
                    intReferralsToShow = ReferralCount - BotCount;
                }
                else
                {
                    intReferralsToShow = ReferralCount;
                }
               
                return intReferralsToShow;
            }
        
        }
        
        /// <summary>
        /// Maps an enum value to the short code kept in ReferralType. GetReferralTypeEnum and
        /// GetSystemReferralTypeDescription read the same codes, so the three switches must agree.
        /// None, Unknown and any value outside the enum, such as (SystemReferralType)99, all reach
        /// a branch that returns the empty string.
        /// </summary>
        public static string GetReferralType(WC_Referral.SystemReferralType Type)
        {
            string strRetVal = "";

            try
            {
                switch (Type)
                {
                    case WC_Referral.SystemReferralType.BannerAdClick:
                        strRetVal = "AC";
                        break;
                    case WC_Referral.SystemReferralType.BannerAdDisplay:
                        strRetVal = "AD";
                        break;
                    case WC_Referral.SystemReferralType.BusinessConnectDetailView:
                        strRetVal = "BD";
                        break;
                    case WC_Referral.SystemReferralType.BusinessConnectRequestListingView:
                        strRetVal = "BV";
                        break;
                    case WC_Referral.SystemReferralType.CouponDetailView:
                        strRetVal = "CD";
                        break;
                    case WC_Referral.SystemReferralType.CouponListView:
                        strRetVal = "CV";
                        break;
                    case WC_Referral.SystemReferralType.DirectoryDisplay:
                        strRetVal = "D";
                        break;
                    case WC_Referral.SystemReferralType.DailyVacancyReferral:
                        strRetVal = "DV";
                        break;
                    case WC_Referral.SystemReferralType.EmailSent:
                        strRetVal = "E";
                        break;
                    case WC_Referral.SystemReferralType.EventDetailDisplayed:
                        strRetVal = "ED";
                        break;
                    case WC_Referral.SystemReferralType.EventReminderSet:
                        strRetVal = "EM";
                        break;
                    case WC_Referral.SystemReferralType.EventRegistrationSubmitted:
                        strRetVal = "ER";
                        break;
                    case WC_Referral.SystemReferralType.EventRegistrationViewed:
                        strRetVal = "EV";
                        break;
                    case WC_Referral.SystemReferralType.FrontDeskReferral:
                        strRetVal = "F";
                        break;
                    case WC_Referral.SystemReferralType.MembersOnlyLogin:
                        strRetVal = "ML";
                        break;
                    case WC_Referral.SystemReferralType.MapReferral:
                        strRetVal = "M";
                        break;
                    // Shares "M" with MapReferral, so this value cannot be recovered from the
                    // stored code: GetReferralTypeEnum("M") returns MapReferral.
                    case WC_Referral.SystemReferralType.MapDirectionsDisplayed:
                        strRetVal = "M";
                        break;
                    case WC_Referral.SystemReferralType.NewsDisplay:
                        strRetVal = "ND";
                        break;
                    case WC_Referral.SystemReferralType.SponsorImageClick:
                        strRetVal = "SC";
                        break;
                    case WC_Referral.SystemReferralType.SponsorImageDisplay:
                        strRetVal = "SD";
                        break;
                    case WC_Referral.SystemReferralType.SponsorMessageDisplay:
                        strRetVal = "SM";
                        break;
                    case WC_Referral.SystemReferralType.WebsiteRedirect:
                        strRetVal = "W";
                        break;
                    case WC_Referral.SystemReferralType.WebContentDisplay:
                        // The leading underscore is part of the code and is matched literally by
                        // the other two switches.
                        strRetVal = "_D";
                        break;
                    case WC_Referral.SystemReferralType.ListingDetailsDisplayView:
                        strRetVal = "LD";
                        break;
                    case WC_Referral.SystemReferralType.ListingDetailWebsiteClick:
                        strRetVal = "LW";
                        break;
                    case WC_Referral.SystemReferralType.ListingDetailEmailSubmit:
                        strRetVal = "LE";
                        break;
                    case WC_Referral.SystemReferralType.None:
                        strRetVal = "";
                        break;
                    default:
                        strRetVal = "";
                        break;
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }

            return strRetVal;
        }

        /// <summary>
        /// Turns a code into display text, matching on the upper-cased and trimmed argument, so "
        /// ac " gives "Banner Ad Click". An empty or unrecognized code gives the empty string. A
        /// null argument throws a NullReferenceException from ToUpper.
        /// </summary>
        public static string GetSystemReferralTypeDescription(string ReferralType)
        {
            string strRetVal = "";

            switch (ReferralType.ToUpper().Trim())
            {
                case "AC":
                    strRetVal = "Banner Ad Click";
                    break;
                case "AD":
                    strRetVal = "Banner Ad Display";
                    break;
                case "BD":
                    strRetVal = "Business Connect Detail View";
                    break;
                case "BV":
                    strRetVal = "Business Connect Request Listing View";
                    break;
                case "CD":
                    strRetVal = "Coupon Detail View";
                    break;
                case "CV":
                    strRetVal = "Coupon List View";
                    break;
                case "D":
                    strRetVal = "Directory Display";
                    break;
                case "DV":
                    strRetVal = "Daily Vacancy Referral";
                    break;
                case "E":
                    strRetVal = "Email Sent";
                    break;
                case "ED":
                    strRetVal = "Event Detail Displayed";
                    break;
                case "EM":
                    strRetVal = "Event Reminder Set";
                    break;
                case "ER":
                    strRetVal = "Event Registration Submitted";
                    break;
                case "EV":
                    strRetVal = "Event Registration Viewed";
                    break;
                case "F":
                    strRetVal = "Front Desk Referral";
                    break;
                case "ML":
                    strRetVal = "Member's Only Login";
                    break;
                // Both map enum values store "M", so both show this text.
                case "M":
                    strRetVal = "Map Referral";
                    break;
                case "ND":
                    strRetVal = "News Display";
                    break;
                case "SC":
                    strRetVal = "Sponsor Image Click";
                    break;
                case "SD":
                    strRetVal = "Sponsor Image Display";
                    break;
                case "SM":
                    strRetVal = "Sponsor Message Display";
                    break;
                case "W":
                    strRetVal = "Website Redirect";
                    break;
                case "_D":
                    strRetVal = "Web Content Display";
                    break;
                // GetReferralType never produces "LV", and GetReferralTypeEnum maps it to Unknown.
                // This text appears only when "LV" is set directly on ReferralType or passed in by
                // a caller.
                case "LV":
                    strRetVal = "Listing Devail Page Display";
                    break;
                case "LD":
                    strRetVal = "Listing Details Displayed";
                    break;
                case "LW":
                    strRetVal = "Listing Detail Website Click";
                    break;
                case "LE":
                    strRetVal = "Listing Detail Email Submit";
                    break;
                default:
                    strRetVal = "";
                    break;

            }

            return strRetVal;
        }

        /// <summary>
        /// The inverse of GetReferralType. It normalizes with ToUpper and Trim first, so "ac" and "
        /// AC " both give BannerAdClick. The BannerAdClick starting value is always replaced,
        /// because every branch, default included, assigns. A null argument throws from ToUpper,
        /// and the catch rethrows it.
        /// </summary>
        public static SystemReferralType GetReferralTypeEnum(string ReferralType)
        {
            SystemReferralType enumReferralType = SystemReferralType.BannerAdClick;

            try
            {
                switch (ReferralType.ToUpper().Trim())
                {
                    case "AC":
                        enumReferralType = WC_Referral.SystemReferralType.BannerAdClick;
                        break;
                    case "AD":
                        enumReferralType = WC_Referral.SystemReferralType.BannerAdDisplay;
                        break;
                    case "BD":
                        enumReferralType = WC_Referral.SystemReferralType.BusinessConnectDetailView;
                        break;
                    case "BV":
                        enumReferralType = WC_Referral.SystemReferralType.BusinessConnectRequestListingView;
                        break;
                    case "CD":
                        enumReferralType = WC_Referral.SystemReferralType.CouponDetailView;
                        break;
                    case "CV":
                        enumReferralType = WC_Referral.SystemReferralType.CouponListView;
                        break;
                    case "D":
                        enumReferralType = WC_Referral.SystemReferralType.DirectoryDisplay;
                        break;
                    case "DV":
                        enumReferralType = WC_Referral.SystemReferralType.DailyVacancyReferral;
                        break;
                    case "E":
                        enumReferralType = WC_Referral.SystemReferralType.EmailSent;
                        break;
                    case "ED":
                        enumReferralType = WC_Referral.SystemReferralType.EventDetailDisplayed;
                        break;
                    case "EM":
                        enumReferralType = WC_Referral.SystemReferralType.EventReminderSet;
                        break;
                    case "ER":
                        enumReferralType = WC_Referral.SystemReferralType.EventRegistrationSubmitted;
                        break;
                    case "EV":
                        enumReferralType = WC_Referral.SystemReferralType.EventRegistrationViewed;
                        break;
                    case "F":
                        enumReferralType = WC_Referral.SystemReferralType.FrontDeskReferral;
                        break;
                    case "ML":
                        enumReferralType = WC_Referral.SystemReferralType.MembersOnlyLogin;
                        break;
                    // Always returns MapReferral, never MapDirectionsDisplayed, for the code both
                    // share.
                    case "M":
                        enumReferralType = WC_Referral.SystemReferralType.MapReferral;
                        break;
                    case "ND":
                        enumReferralType = WC_Referral.SystemReferralType.NewsDisplay;
                        break;
                    case "SC":
                        enumReferralType = WC_Referral.SystemReferralType.SponsorImageClick;
                        break;
                    case "SD":
                        enumReferralType = WC_Referral.SystemReferralType.SponsorImageDisplay;
                        break;
                    case "SM":
                        enumReferralType = WC_Referral.SystemReferralType.SponsorMessageDisplay;
                        break;
                    case "W":
                        enumReferralType = WC_Referral.SystemReferralType.WebsiteRedirect;
                        break;
                    case "_D":
                        enumReferralType = WC_Referral.SystemReferralType.WebContentDisplay;
                        break;
                    case "LD":
                        enumReferralType = WC_Referral.SystemReferralType.ListingDetailsDisplayView;
                        break;
                    case "LW":
                        enumReferralType = WC_Referral.SystemReferralType.ListingDetailWebsiteClick;
                        break;
                    case "LE":
                        enumReferralType = WC_Referral.SystemReferralType.ListingDetailEmailSubmit;
                        break;
                    // Reached for "" and, because of the Trim above, for input made only of
                    // whitespace.
                    case "":
                        enumReferralType = WC_Referral.SystemReferralType.None;
                        break;
                    default:
                        enumReferralType = WC_Referral.SystemReferralType.Unknown;
                        break;
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }

            return enumReferralType;
        }
    }
}
