/*
 * Holds one coupon record, together with a flattened copy of its coupon type, as bindable
 * properties over private fields. Each setter stores the value and then raises a property-changed
 * notification through the inherited OnPropertyChanged, with no validation or conversion. The
 * coupon's own columns carry WC_DataStructure(true), while the thirteen CouponType_ properties do
 * not, so the attribute tells the two groups apart. Nothing in the class copies values between
 * CouponTypeID and the CouponType_ fields.
 */
using System;
using System.CodeDom;
using System.Web;

using Newtonsoft.Json;


namespace TeltaTia
{
    /// <summary>
    /// Unlike WC_Contact, this class has no [Serializable] attribute, so .NET runtime serialization
    /// refuses it; JSON through Newtonsoft does not need that attribute.
    /// </summary>
    public class WC_Coupon: WC_DataStructureBase
    {
        public WC_Coupon(): base()
        {
        }

        /// <summary>
        /// CouponID and ProfileID start at 0 and accept any int; nothing here checks them against
        /// other records.
        /// </summary>
        private int         mint_CouponID                   = 0;
        private int         mint_ProfileID                  = 0;
        private string      mstr_Title                      = "";
        private string      mstr_Descr                      = "";
        private string      mstr_URL                        = "";
        /// <summary>
        /// This is evaluated per instance, so a fresh coupon's expiry equals its creation day at
        /// 00:00 unless a caller sets Expires.
        /// </summary>
        private DateTime    mdte_Expires                    = DateTime.Today;
        private string      mstr_Email                      = "";
        private string      mstr_Phone                      = "";
        /// <summary>
        /// DisplayName is independent of Title; neither one is derived from the other.
        /// </summary>
        private string      mstr_DisplayName                = "";
        private string      mstr_Address1                   = "";
        private string      mstr_Address2                   = "";
        private string      mstr_City                       = "";
        private string      mstr_State                      = "";
        private string      mstr_Zip                        = "";
        /// <summary>
        /// Approved starts false and ApprovedBy starts empty, and setting one does not change the
        /// other.
        /// </summary>
        private bool        mbol_Approved                   = false;
        private string      mstr_ApprovedBy                 = "";
        /// <summary>
        /// Price is a double, so an amount like 0.1 is held in binary floating point, with no
        /// rounding to cents in this class.
        /// </summary>
        private double      mdbl_Price                      = 0;
        private string      mstr_Notes                      = "";
        /// <summary>
        /// Reference is free text with no uniqueness check here.
        /// </summary>
        private string      mstr_Reference                  = "";
        private string      mstr_LogoLocation               = "";
        private string      mstr_LogoLink                   = "";
        private string      mstr_CreatedByFirstName         = "";
        private string      mstr_CreatedByLastName          = "";
        private string      mstr_CreatedByEmail             = "";
        private string      mstr_CreatedByPhone             = "";
        private DateTime    mdte_DateCreated                = DateTime.Today;
        private DateTime    mdte_DateChanged                = DateTime.Today;
        /// <summary>
        /// The field and the property both use ChangedBY with a capital Y, and the notification
        /// string repeats that spelling, so bindings must use ChangedBY and not the ChangedBy
        /// spelling that WC_Contact uses.
        /// </summary>
        private string      mstr_ChangedBY                  = "";

        /// <summary>
        /// Key of the coupon type this coupon points to; it is one of the coupon's own columns and
        /// carries the attribute.
        /// </summary>
        private int         mint_CouponTypeID               = 0;


        /// <summary>
        /// From here down, the CouponType_ fields mirror a coupon type's columns.
        /// CouponType_CouponTypeID is stored apart from CouponTypeID and can hold a different
        /// number when only one of them is assigned.
        /// </summary>
        private int         mint_CouponType_CouponTypeID = 0;
        private string      mstr_CouponType_CouponType   = "";
        private string      mstr_CouponType_Description  = "";
        private bool        mbol_CouponType_MembersOnly     = false;
        private bool        mbol_CouponType_Active       = false;
        /// <summary>
        /// Like the coupon's own Expires, this defaults to the creation day at midnight.
        /// </summary>
        private DateTime    mdte_CouponType_Expires      = DateTime.Today;
        private bool        mbol_CouponType_ShowInDirectory = false;

        /// <summary>
        /// The remaining CouponType_ fields start empty or at 0, so an object whose type was never
        /// filled in shows blank type text and a limit of 0.
        /// </summary>
        private string      mstr_CouponType_AdminEmailAdd  = "";
        private string      mstr_CouponType_DirectoryIcon  = "";
        private string      mstr_CouponType_TemplateName   = "";
        private string      mstr_CouponType_OrgLogo        = "";
        private string      mstr_CouponType_Comments       = "";
        /// <summary>
        /// Defaults to 0, and no code in this class counts coupons or enforces this limit.
        /// </summary>
        private int         mint_CouponType_MaxCouponsPerProfile  = 0;

        [WC_DataStructure(true)]
        public int CouponID
        {
            get
            {
                return this.mint_CouponID;
            }
            set
            {
                this.mint_CouponID = value;
                // The value is stored first and the notification follows, so handlers see the new
                // CouponID. The event fires on every assignment, including one that repeats the
                // current value.
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponID"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID"));
            }
        }
        /// <summary>
        /// Title, Descr and Notes accept text of any length, or null, and this class does no
        /// trimming or HTML encoding.
        /// </summary>
        [WC_DataStructure(true)]
        public string Title
        {
            get
            {
                return this.mstr_Title;
            }
            set
            {
                this.mstr_Title = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Title"));
            }
        }
        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return this.mstr_Descr;
            }
            set
            {
                this.mstr_Descr = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
            }
        }
        /// <summary>
        /// URL is stored exactly as given; it is not parsed, encoded or checked for a scheme.
        /// </summary>
        [WC_DataStructure(true)]
        public string URL
        {
            get
            {
                return this.mstr_URL;
            }
            set
            {
                this.mstr_URL = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("URL"));
            }
        }
        [WC_DataStructure(true)]
        public DateTime Expires
        {
            get
            {
                return this.mdte_Expires;
            }
            set
            {
                this.mdte_Expires = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Expires"));
            }
        }
        /// <summary>
        /// Email and Phone are free text with no format checks. They are the coupon's contact
        /// values and are kept separate from the CreatedBy fields further down.
        /// </summary>
        [WC_DataStructure(true)]
        public string Email
        {
            get
            {
                return this.mstr_Email;
            }
            set
            {
                this.mstr_Email = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Email"));
            }
        }
        [WC_DataStructure(true)]
        public string Phone
        {
            get
            {
                return this.mstr_Phone;
            }
            set
            {
                this.mstr_Phone = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Phone"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DisplayName"));
            }
        }
        /// <summary>
        /// The address is split over Address1, Address2, City, State and Zip, each an independent
        /// string; none is required or combined here.
        /// </summary>
        [WC_DataStructure(true)]
        public string Address1
        {
            get
            {
                return this.mstr_Address1;
            }
            set
            {
                this.mstr_Address1 = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Address1"));
            }
        }
        [WC_DataStructure(true)]
        public string Address2
        {
            get
            {
                return this.mstr_Address2;
            }
            set
            {
                this.mstr_Address2 = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Address2"));
            }
        }
        [WC_DataStructure(true)]
        public string City
        {
            get
            {
                return this.mstr_City;
            }
            set
            {
                this.mstr_City = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("City"));
            }
        }
        [WC_DataStructure(true)]
        public string State
        {
            get
            {
                return this.mstr_State;
            }
            set
            {
                this.mstr_State = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("State"));
            }
        }
        /// <summary>
        /// Zip is a string, so leading zeros such as 02134 are kept.
        /// </summary>
        [WC_DataStructure(true)]
        public string Zip
        {
            get
            {
                return this.mstr_Zip;
            }
            set
            {
                this.mstr_Zip = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Zip"));
            }
        }
        /// <summary>
        /// Toggling Approved raises one notification, for Approved alone, and leaves ApprovedBy and
        /// DateChanged as they were.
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Approved"));
            }
        }
        [WC_DataStructure(true)]
        public string ApprovedBy
        {
            get
            {
                return this.mstr_ApprovedBy;
            }
            set
            {
                this.mstr_ApprovedBy = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ApprovedBy"));
            }
        }
        /// <summary>
        /// A zero or negative Price is accepted, because the setter applies no range.
        /// </summary>
        [WC_DataStructure(true)]
        public double Price
        {
            get
            {
                return this.mdbl_Price;
            }
            set
            {
                this.mdbl_Price = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Price"));
            }
        }
        [WC_DataStructure(true)]
        public string Notes
        {
            get
            {
                return this.mstr_Notes;
            }
            set
            {
                this.mstr_Notes = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Notes"));
            }
        }
        [WC_DataStructure(true)]
        public string Reference
        {
            get
            {
                return this.mstr_Reference;
            }
            set
            {
                this.mstr_Reference = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Reference"));
            }
        }
        /// <summary>
        /// LogoLocation and LogoLink are two separate strings, and setting one leaves the other
        /// unchanged.
        /// </summary>
        [WC_DataStructure(true)]
        public string LogoLocation
        {
            get
            {
                return this.mstr_LogoLocation;
            }
            set
            {
                this.mstr_LogoLocation = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LogoLocation"));
            }
        }
        [WC_DataStructure(true)]
        public string LogoLink
        {
            get
            {
                return this.mstr_LogoLink;
            }
            set
            {
                this.mstr_LogoLink = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LogoLink"));
            }
        }
        /// <summary>
        /// The CreatedBy name, email and phone properties describe the creator as plain strings,
        /// and this class does not fill them from any other record.
        /// </summary>
        [WC_DataStructure(true)]
        public string CreatedByFirstName
        {
            get
            {
                return this.mstr_CreatedByFirstName;
            }
            set
            {
                this.mstr_CreatedByFirstName = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreatedByFirstName"));
            }
        }
        [WC_DataStructure(true)]
        public string CreatedByLastName
        {
            get
            {
                return this.mstr_CreatedByLastName;
            }
            set
            {
                this.mstr_CreatedByLastName = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreatedByLastName"));
            }
        }
        [WC_DataStructure(true)]
        public string CreatedByEmail
        {
            get
            {
                return this.mstr_CreatedByEmail;
            }
            set
            {
                this.mstr_CreatedByEmail = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreatedByEmail"));
            }
        }
        [WC_DataStructure(true)]
        public string CreatedByPhone
        {
            get
            {
                return this.mstr_CreatedByPhone;
            }
            set
            {
                this.mstr_CreatedByPhone = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreatedByPhone"));
            }
        }
        /// <summary>
        /// DateCreated and DateChanged are not stamped by the setters of other properties; they
        /// keep the construction-day default until assigned.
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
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
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
            }
        }
        [WC_DataStructure(true)]
        public string ChangedBY
        {
            get
            {
                return this.mstr_ChangedBY;
            }
            set
            {
                this.mstr_ChangedBY = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBY"));
            }
        }
        /// <summary>
        /// Changing CouponTypeID does not reload or clear the CouponType_ properties below, so they
        /// keep describing whatever type they last held until they are reassigned.
        /// </summary>
        [WC_DataStructure(true)]
        public int CouponTypeID
        {
            get
            {
                return this.mint_CouponTypeID;
            }
            set
            {
                this.mint_CouponTypeID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponTypeID"));
            }
        }

        /// <summary>
        /// First of the coupon-type properties, which have no WC_DataStructure attribute but still
        /// raise a notification on set.
        /// </summary>
        public int CouponType_CouponTypeID
        {
            get
            {
                return this.mint_CouponType_CouponTypeID;
            }
            set
            {
                this.mint_CouponType_CouponTypeID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_CouponTypeID"));
            }
        }
        /// <summary>
        /// Text value of the type, held apart from the numeric id fields.
        /// </summary>
        public string CouponType_CouponType
        {
            get
            {
                return this.mstr_CouponType_CouponType;
            }
            set
            {
                this.mstr_CouponType_CouponType = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_CouponType"));
            }
        }
        /// <summary>
        /// Description of the type, distinct from the coupon's own Descr.
        /// </summary>
        public string CouponType_Description
        {
            get
            {
                return this.mstr_CouponType_Description;
            }
            set
            {
                this.mstr_CouponType_Description = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_Description"));
            }
        }
        /// <summary>
        /// MembersOnly, Active and ShowInDirectory are flags copied with the type, and this class
        /// does not act on any of them.
        /// </summary>
        public bool CouponType_MembersOnly
        {
            get
            {
                return this.mbol_CouponType_MembersOnly;
            }
            set
            {
                this.mbol_CouponType_MembersOnly = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_MembersOnly"));
            }
        }
        /// <summary>
        /// CouponType_Active defaults to false, so a type that was never filled in reads as
        /// inactive.
        /// </summary>
        public bool CouponType_Active
        {
            get
            {
                return this.mbol_CouponType_Active;
            }
            set
            {
                this.mbol_CouponType_Active = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_Active"));
            }
        }
        public DateTime CouponType_Expires
        {
            get
            {
                return this.mdte_CouponType_Expires;
            }
            set
            {
                this.mdte_CouponType_Expires = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_Expires"));
            }
        }
        public bool CouponType_ShowInDirectory
        {
            get
            {
                return this.mbol_CouponType_ShowInDirectory;
            }
            set
            {
                this.mbol_CouponType_ShowInDirectory = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_ShowInDirectory"));
            }
        }
        /// <summary>
        /// AdminEmailAdd, DirectoryIcon, TemplateName, OrgLogo and Comments are stored verbatim,
        /// and the class reads none of them itself.
        /// </summary>
        public string CouponType_AdminEmailAdd
        {
            get
            {
                return this.mstr_CouponType_AdminEmailAdd;
            }
            set
            {
                this.mstr_CouponType_AdminEmailAdd = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_AdminEmailAdd"));
            }
        }
        public string CouponType_DirectoryIcon
        {
            get
            {
                return this.mstr_CouponType_DirectoryIcon;
            }
            set
            {
                this.mstr_CouponType_DirectoryIcon = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_DirectoryIcon"));
            }
        }
        public string CouponType_TemplateName
        {
            get
            {
                return this.mstr_CouponType_TemplateName;
            }
            set
            {
                this.mstr_CouponType_TemplateName = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_TemplateName"));
            }
        }
        public string CouponType_OrgLogo
        {
            get
            {
                return this.mstr_CouponType_OrgLogo;
            }
            set
            {
                this.mstr_CouponType_OrgLogo = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_OrgLogo"));
            }
        }
        public string CouponType_Comments
        {
            get
            {
                return this.mstr_CouponType_Comments;
            }
            set
            {
                this.mstr_CouponType_Comments = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_Comments"));
            }
        }
        /// <summary>
        /// Reads and writes the per-profile limit field; 0 and negative values are accepted.
        /// </summary>
        public int CouponType_MaxCouponsPerProfile
        {
            get
            {
                return this.mint_CouponType_MaxCouponsPerProfile;
            }
            set
            {
                this.mint_CouponType_MaxCouponsPerProfile = value;
                // As with the other notifications, this string must equal the property name for
                // bound views to update.
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CouponType_MaxCouponsPerProfile"));
            }
        }
    }
}
