/*
 * Holds one listing record as a flat set of typed fields, each behind a get/set property. It
 * carries the listing's own values and several prefixed groups of related values: Proper, Profile,
 * MC, ProfileAddress, Member, category, subcategory, NAICS, listing-type and DirectoryLink. Most
 * setters store the value and then call the inherited OnPropertyChanged with the property's own
 * name, so listeners are told about each assignment. Only the properties from ListingID through
 * MobileAppListingTypeID carry [WC_DataStructure(true)]. Fields start at empty strings, zero,
 * false, DateTime.Today or empty lists, and nothing here validates, converts or cross-links
 * values.
 */
using System;
using System.Collections.Generic;

namespace TeltaTia
{
#region "WC_Listing"

	/// <summary>
	/// Derives from WC_DataStructureBase, which is where OnPropertyChanged comes from, since this
	/// class does not declare it. No constructor is declared, so the default one runs every field
	/// initializer below. A fresh instance therefore starts with empty strings, zeros, false flags,
	/// today's date and empty lists rather than nulls. The field prefixes follow the declared
	/// types: mint_ int, mstr_ string, mbol_ bool, mdte_ DateTime (with one exception noted below),
	/// mdbl_ double and mlst_ List.
	/// </summary>
	public class WC_Listing: WC_DataStructureBase					
	  {
		/// <summary>
		/// The listing's own key, defaulting to 0 until a caller assigns it. Nothing in this class
		/// treats 0 as special, so any test for an unsaved listing has to live in the caller.
		/// </summary>
		private int mint_ListingID = 0;
		/// <summary>
		/// Kept separate from mint_Profile_ProfileId further down. Assigning ProfileID does not
		/// change Profile_ProfileId, and the reverse is also true, so a caller that fills both must
		/// keep them equal itself.
		/// </summary>
		private int mint_ProfileID = 0;
		/// <summary>
		/// One of three category ids on this object, together with mint_ListingCategory_CategoryID
		/// and mint_ListingSubCategory_CategoryID. No code here keeps the three in step, so they
		/// can disagree if only one is assigned.
		/// </summary>
		private int mint_CategoryID = 0;
		/// <summary>
		/// Independent of mint_ListingSubCategory_SubCategoryID below; setting one leaves the other
		/// at whatever it held, 0 by default.
		/// </summary>
		private int mint_SubCategoryID = 0;
		/// <summary>
		/// String fields start as "" rather than null, so a freshly built instance can be read and
		/// concatenated without null checks. The setters accept null, however, so once a caller
		/// assigns null that guarantee is gone for that field.
		/// </summary>
		private string mstr_DisplayName = "";
		private string mstr_Website = "";
		private string mstr_Email = "";
		private string mstr_Descr = "";
		/// <summary>
		/// The Expires flag and mdte_DateExpires are separate values. Setting Expires to true does
		/// not change DateExpires, and a DateExpires in the past does not set the flag; any expiry
		/// rule has to combine them in the caller.
		/// </summary>
		private bool mbol_Expires =  false;
		private string mstr_Keywords = "";
		private bool mbol_WebListing =  false;
		private bool mbol_PrintListing =  false;
		private bool mbol_PrimaryListing =  false;
		/// <summary>
		/// Defaults to false, so a listing built with the default constructor reads as inactive
		/// until a caller sets Active to true.
		/// </summary>
		private bool mbol_Active =  false;
		/// <summary>
		/// The listing's own address parts, stored as given. They are not copied into the
		/// ProperAddress fields or the combined ASCII/HTML strings, which are set independently.
		/// </summary>
		private string mstr_Directions = "";
		private string mstr_Address1 = "";
		private string mstr_Address2 = "";
		private string mstr_City = "";
		private string mstr_State = "";
		/// <summary>
		/// The zip and its extension are kept as two strings and never joined here, so a caller
		/// that wants a single postal code must join them with whatever separator it needs.
		/// </summary>
		private string mstr_Zip = "";
		private string mstr_ZipExt = "";
		/// <summary>
		/// An int id, distinct from mint_Profile_SoldBy and from the string
		/// mstr_Profile_SoldByUserName further down. Nothing here resolves one from another.
		/// </summary>
		private int mint_SoldBy = 0;
		private string mstr_ChangedBy = "";
		/// <summary>
		/// DateTime.Today is read when each instance is built, giving local midnight of that day.
		/// Two objects built on either side of midnight therefore get different default dates, and
		/// a record that never sets this field reports its construction day rather than a stored
		/// date.
		/// </summary>
		private DateTime mdte_DateCreated =  DateTime.Today;
		private DateTime mdte_DateChanged =  DateTime.Today;
		/// <summary>
		/// Appearance values follow: colours and font style as free strings, border and font size
		/// as ints. None are range-checked, so 0, negative numbers or any colour text pass through
		/// unchanged.
		/// </summary>
		private string mstr_BusinessLogo = "";
		private string mstr_ListingPrefix = "";
		/// <summary>
		/// A flag stored beside the colour, border and font fields; setting it does not clear or
		/// reset any of them.
		/// </summary>
		private bool mbol_DefaultAppearance =  false;
		private string mstr_ColorHighLightBox = "";
		private string mstr_ColorFont = "";
		private string mstr_ColorBorder = "";
		private int mint_BorderSize = 0;
		private string mstr_FontStyle = "";
		private int mint_FontSize = 0;
		/// <summary>
		/// All the Show flags default to false, so a new instance shows none of map, address,
		/// phone, fax, description, website or email until each flag is set.
		/// </summary>
		private bool mbol_ShowMap =  false;
		private bool mbol_ShowAddress =  false;
		private bool mbol_ShowPhone =  false;
		private bool mbol_ShowFax =  false;
		private bool mbol_ShowBusDescr =  false;
		private bool mbol_ShowWebsite =  false;
		private bool mbol_ShowEmail =  false;
		/// <summary>
		/// Coordinates are kept as strings, not numbers. Any caller that needs arithmetic must
		/// parse them, and the result of that parse depends on the decimal separator used in the
		/// stored text.
		/// </summary>
		private string mstr_Longitude = "";
		private string mstr_Latitude = "";
		private string mstr_MapURL = "";
		private string mstr_ListingNotes = "";
		/// <summary>
		/// Stored verbatim; this class neither encodes nor inspects the markup it holds.
		/// </summary>
		private string mstr_HTMLOverride = "";
		private string mstr_WebsiteRedirect = "";
		/// <summary>
		/// Like the other DateTime fields, this starts at the construction day, so an expiry date
		/// that was never assigned reads as today rather than as an empty or minimum value.
		/// </summary>
		private DateTime mdte_DateExpires =  DateTime.Today;
		/// <summary>
		/// Phone, second phone and fax for the listing itself, separate from the Profile_ and MC_
		/// phone fields and from ProperWorkPhone and ProperHomeOtherPhone.
		/// </summary>
		private string mstr_Phone = "";
		private string mstr_Phone2 = "";
		private string mstr_Fax = "";
		private string mstr_Rep = "";
		/// <summary>
		/// Two independent flags. Neither one is consulted by any code in this class, so their
		/// effect depends entirely on the callers that read them.
		/// </summary>
		private bool mbol_OverrideProfileSettings =  false;
		private bool mbol_OverrideSystemPreferences =  false;
		/// <summary>
		/// Defaults to 0; mint_Profile_FD_RotateOrder further down is a separate int that this
		/// class does not tie to it.
		/// </summary>
		private int mint_RotateOrder = 0;
		private int mint_EntityID = 0;
		/// <summary>
		/// Three listing-type ids live here (ListingTypeID, DetailsListingTypeID and
		/// MobileAppListingTypeID), each mirrored by an id in its own prefixed group further down.
		/// Assigning one never updates its counterpart.
		/// </summary>
		private int mint_ListingTypeID = 0;
		private string mstr_ShortDescr = "";
		private string mstr_ProductsAndServices = "";
		private int mint_DetailsListingTypeID = 0;
		private int mint_MobileAppListingTypeID = 0;
		/// <summary>
		/// Declared among the listing's own fields, but its property has neither the
		/// [WC_DataStructure(true)] attribute nor a change notification.
		/// </summary>
		private string mstr_RandomSort = "";
		/// <summary>
		/// The backing fields for FacebookURL and TwitterURL; their properties sit near the end of
		/// the class, after the DirectoryLink properties.
		/// </summary>
		private string mstr_FacebookURL = "";
		private string mstr_TwitterURL = "";
		/// <summary>
		/// Start of the Proper group of strings. Each one is assigned and read on its own; none is
		/// computed from the listing's raw fields such as DisplayName, Address1 or Phone.
		/// </summary>
		private string mstr_ProperDisplayName = "";
		private string mstr_ProperSort = "";
		private string mstr_ProperAddress1 = "";
		private string mstr_ProperAddress2 = "";
		private string mstr_ProperCity = "";
		private string mstr_ProperState = "";
		private string mstr_ProperZip = "";
		private string mstr_ProperZipExt = "";
		private string mstr_ProperWorkPhone = "";
		private string mstr_ProperHomeOtherPhone = "";
		private string mstr_ProperWebsite = "";
		private string mstr_ProperFax = "";
		private string mstr_ProperEmail = "";
		private string mstr_ProperDescr = "";
		private string mstr_ProperShortDescr = "";
		/// <summary>
		/// Two pre-combined address strings, one for the ASCII form and one for the HTML form. They
		/// are not rebuilt when any address part changes, so they stay as last assigned.
		/// </summary>
		private string mstr_ProperAddressCombined_ASCII = "";
		private string mstr_ProperAddressCombined_HTML = "";
		/// <summary>
		/// Start of the Profile_ group. Its id field is separate from mint_ProfileID above, and the
		/// group's DateTime fields also default to today.
		/// </summary>
		private int mint_Profile_ProfileId = 0;
		private bool mbol_Profile_OrgInd =  false;
		private string mstr_Profile_OrgName = "";
		private string mstr_Profile_FirstName = "";
		private string mstr_Profile_LastName = "";
		private string mstr_Profile_Mi = "";
		private string mstr_Profile_Prefix = "";
		private string mstr_Profile_Suffix = "";
		private string mstr_Profile_Title = "";
		private string mstr_Profile_Address1 = "";
		private string mstr_Profile_Address2 = "";
		private string mstr_Profile_City = "";
		private string mstr_Profile_State = "";
		private string mstr_Profile_Zip = "";
		private string mstr_Profile_ZipExt = "";
		private string mstr_Profile_County = "";
		private string mstr_Profile_Country = "";
		private string mstr_Profile_WorkPhone = "";
		private string mstr_Profile_PhoneDefault = "";
		private string mstr_Profile_HomePhone = "";
		private string mstr_Profile_CellPhone = "";
		private string mstr_Profile_Ext = "";
		private string mstr_Profile_Fax = "";
		private string mstr_Profile_Email = "";
		private string mstr_Profile_Website = "";
		private bool mbol_Profile_Member =  false;
		private bool mbol_Profile_Prospect =  false;
		private bool mbol_Profile_Employee =  false;
		private bool mbol_Profile_Vendor =  false;
		private string mstr_Profile_ReportName = "";
		private string mstr_Profile_ASF = "";
		/// <summary>
		/// Full-time and part-time employee counts are doubles rather than ints, so fractional
		/// values such as 2.5 are stored as given.
		/// </summary>
		private double mdbl_Profile_EmployeesFT = 0;
		private double mdbl_Profile_EmployeesPT = 0;
		private string mstr_Profile_NAICSCode = "";
		private string mstr_Profile_SicCode = "";
		private string mstr_Profile_Referredby = "";
		private string mstr_Profile_SalFormal = "";
		private string mstr_Profile_SalInformal = "";
		private string mstr_Profile_SalMailLabel = "";
		private string mstr_Profile_Sal4 = "";
		private string mstr_Profile_Sal5 = "";
		private string mstr_Profile_Sal6 = "";
		private string mstr_Profile_Gender = "";
		private string mstr_Profile_SSN = "";
		private string mstr_Profile_TaxID = "";
		/// <summary>
		/// Birth date, profile creation and profile change dates all default to the day the object
		/// is built. A profile whose birth date was never loaded therefore shows today rather than
		/// an empty value.
		/// </summary>
		private DateTime mdte_Profile_BirthDate =  DateTime.Today;
		private DateTime mdte_Profile_DateCreated =  DateTime.Today;
		private DateTime mdte_Profile_DateChanged =  DateTime.Today;
		/// <summary>
		/// Ten free-form string slots, UC1 to UC10, all starting empty and stored without any
		/// interpretation.
		/// </summary>
		private string mstr_Profile_UC1 = "";
		private string mstr_Profile_UC2 = "";
		private string mstr_Profile_UC3 = "";
		private string mstr_Profile_UC4 = "";
		private string mstr_Profile_UC5 = "";
		private string mstr_Profile_UC6 = "";
		private string mstr_Profile_UC7 = "";
		private string mstr_Profile_UC8 = "";
		private string mstr_Profile_UC9 = "";
		private string mstr_Profile_UC10 = "";
		private string mstr_Profile_UserName = "";
		private string mstr_Profile_Password = "";
		private string mstr_Profile_PreferedContact = "";
		/// <summary>
		/// The inactive flag and mdte_Profile_DateInactive are independent; clearing the flag
		/// leaves the date unchanged.
		/// </summary>
		private bool mbol_Profile_Inactive =  false;
		private DateTime mdte_Profile_DateInactive =  DateTime.Today;
		private string mstr_Profile_CustStatus = "";
		private int mint_Profile_SoldBy = 0;
		private int mint_Profile_AssignedTo = 0;
		private bool mbol_Profile_BillManually =  false;
		private string mstr_Profile_PreferredPaymentMethod = "";
		private string mstr_Profile_CreditRating = "";
		private string mstr_Profile_DBA = "";
		private bool mbol_Profile_NoEmail =  false;
		private string mstr_Profile_ImageURL = "";
		private bool mbol_Profile_NoFax =  false;
		/// <summary>
		/// Stored as ints and defaulting to 0. This class does not look up or copy anything based
		/// on these values.
		/// </summary>
		private int mint_Profile_InheritAddressFrom = 0;
		private string mstr_Profile_PreferredEmailType = "";
		private int mint_Profile_InheritPhoneFrom = 0;
		private DateTime mdte_Profile_NextContactDate =  DateTime.Today;
		private int mint_Profile_FD_RotateOrder = 0;
		private int mint_Profile_Customers = 0;
		private string mstr_Profile_AssignedToUserName = "";
		private string mstr_Profile_SoldByUserName = "";
		/// <summary>
		/// A double, so amounts are held in binary floating point; a value such as 0.1 is not
		/// stored exactly.
		/// </summary>
		private double mdbl_Profile_AnnualDues = 0;
		/// <summary>
		/// Start of the MC_ group, with its own id, name, address, phone and flag fields. None of
		/// them are linked to the Profile_ fields of the same names.
		/// </summary>
		private int mint_MC_ProfileID = 0;
		private string mstr_MC_ReportName = "";
		private string mstr_MC_ASF = "";
		private string mstr_MC_FirstName = "";
		private string mstr_MC_LastName = "";
		private string mstr_MC_MI = "";
		private string mstr_MC_Prefix = "";
		private string mstr_MC_Suffix = "";
		private string mstr_MC_Address1 = "";
		private string mstr_MC_Address2 = "";
		private string mstr_MC_City = "";
		private string mstr_MC_State = "";
		private string mstr_MC_Zip = "";
		private string mstr_MC_ZipExt = "";
		private string mstr_MC_County = "";
		private string mstr_MC_Country = "";
		private string mstr_MC_RelationTitle = "";
		private string mstr_MC_PersonalTitle = "";
		private string mstr_MC_WorkPhone = "";
		private string mstr_MC_HomePhone = "";
		private string mstr_MC_CellPhone = "";
		private string mstr_MC_Ext = "";
		private string mstr_MC_Fax = "";
		private string mstr_MC_Email = "";
		private string mstr_MC_Website = "";
		private bool mbol_MC_Member =  false;
		private bool mbol_MC_Prospect =  false;
		private string mstr_MC_PhoneDefault = "";
		/// <summary>
		/// Mailing and billing addresses are two parallel sets of six strings each, and are
		/// independent of each other and of the Profile_ and listing addresses.
		/// </summary>
		private string mstr_ProfileAddress_MailingAddress1 = "";
		private string mstr_ProfileAddress_MailingAddress2 = "";
		private string mstr_ProfileAddress_MailingCity = "";
		private string mstr_ProfileAddress_MailingState = "";
		private string mstr_ProfileAddress_MailingZip = "";
		private string mstr_ProfileAddress_MailingZipExt = "";
		private string mstr_ProfileAddress_BillingAddress1 = "";
		private string mstr_ProfileAddress_BillingAddress2 = "";
		private string mstr_ProfileAddress_BillingCity = "";
		private string mstr_ProfileAddress_BillingState = "";
		private string mstr_ProfileAddress_BillingZip = "";
		private string mstr_ProfileAddress_BillingZipExt = "";
		/// <summary>
		/// The one stored date from which the read-only Member_MemberSince_Year, _Month,
		/// _MonthName, _MonthNameAbbreviated and _Day properties are computed on each read.
		/// </summary>
		private DateTime mdte_Member_MemberSince =  DateTime.Today;
		private string mstr_Member_MemberSource = "";
		private string mstr_MemberActivity_LastActivityType = "";
		private DateTime mdte_MemberActivity_LastActivityDate =  DateTime.Today;
		/// <summary>
		/// Category, subcategory and description of the primary listing held as text; they are not
		/// looked up from the id fields.
		/// </summary>
		private string mstr_Listing_PrimaryListingCategory = "";
		private string mstr_Listing_PrimaryListingSubCategory = "";
		private string mstr_Listing_PrimaryListingDescr = "";
		private string mstr_ProfileNotes_Notes = "";
		private DateTime mdte_Listing_DateCreated =  DateTime.Today;
		private DateTime mdte_Listing_DateChanged =  DateTime.Today;
		private DateTime mdte_Listing_DateExpires =  DateTime.Today;
		/// <summary>
		/// Start of the ListingCategory_ group. Its expiry flag, expiry date and change dates work
		/// like the listing's own: separate fields with no link between them.
		/// </summary>
		private int mint_ListingCategory_CategoryID = 0;
		private string mstr_ListingCategory_Category = "";
		private string mstr_ListingCategory_Descr = "";
		private string mstr_ListingCategory_Keywords = "";
		private string mstr_ListingCategory_SICCode = "";
		private string mstr_ListingCategory_NAICSCode = "";
		private string mstr_ListingCategory_OtherCode1 = "";
		private string mstr_ListingCategory_OtherCode2 = "";
		private DateTime mdte_ListingCategory_DateCreated =  DateTime.Today;
		private DateTime mdte_ListingCategory_DateChanged =  DateTime.Today;
		private string mstr_ListingCategory_ChangedBy = "";
		private string mstr_ListingCategory_RedirectToURL = "";
		private bool mbol_ListingCategory_Expires =  false;
		private DateTime mdte_ListingCategory_DateExpires =  DateTime.Today;
		private int mint_ListingCategory_StandardCategoryID = 0;
		/// <summary>
		/// The text of the standard category is stored next to
		/// mint_ListingCategory_StandardCategoryID, but changing the id does not change this text.
		/// </summary>
		private string mstr_StandardCategory_StandardCategory = "";
		private int mint_ListingSubCategory_SubCategoryID = 0;
		private int mint_ListingSubCategory_CategoryID = 0;
		private string mstr_ListingSubCategory_SubCategory = "";
		private string mstr_ListingSubCategory_Keywords = "";
		private string mstr_ListingSubCategory_Descr = "";
		private DateTime mdte_ListingSubCategory_DateCreated =  DateTime.Today;
		private DateTime mdte_ListingSubCategory_DateChanged =  DateTime.Today;
		/// <summary>
		/// Despite its mdte_ prefix, this field is a string; it backs the
		/// ListingSubCategory_ChangedBy property.
		/// </summary>
		private string mdte_ListingSubCategory_ChangedBy = "";
		private string mstr_ListingSubCategory_RedirectToURL = "";
		private bool mbol_ListingSubCategory_Expires =  false;
		private DateTime mdte_ListingSubCategory_DateExpires =  DateTime.Today;
		/// <summary>
		/// NAICS code and description for the category and for the subcategory, four plain strings
		/// set independently.
		/// </summary>
		private string mstr_Category_NAICS_NAICS = "";
		private string mstr_Category_NAICS_NAICSDescr = "";
		private string mstr_SubCategory_NAICS_NAICS = "";
		private string mstr_SubCategory_NAICS_NAICSDescr = "";
		/// <summary>
		/// Three groups of identical shape follow: ListingType_, ListingTypeDetails_ and
		/// MobileAppListingType_. Each has an id, name, description, two dates, a changer and two
		/// CSS class strings.
		/// </summary>
		private int mint_ListingType_ListingTypeID = 0;
		private string mstr_ListingType_ListingType = "";
		private string mstr_ListingType_Descr = "";
		private DateTime mdte_ListingType_DateCreated =  DateTime.Today;
		private DateTime mdte_ListingType_DateChanged =  DateTime.Today;
		private string mstr_ListingType_ChangedBy = "";
		private string mstr_ListingType_CssClass_Listing = "";
		private string mstr_ListingType_CssClass_Detail = "";
		private int mint_ListingTypeDetails_ListingTypeID = 0;
		private string mstr_ListingTypeDetails_ListingType = "";
		private string mstr_ListingTypeDetails_Descr = "";
		private DateTime mdte_ListingTypeDetails_DateCreated =  DateTime.Today;
		private DateTime mdte_ListingTypeDetails_DateChanged =  DateTime.Today;
		private string mstr_ListingTypeDetails_ChangedBy = "";
		private string mstr_ListingTypeDetails_CssClass_Listing = "";
		private string mstr_ListingTypeDetails_CssClass_Detail = "";
		private int mint_MobileAppListingType_ListingTypeID = 0;
		private string mstr_MobileAppListingType_ListingType = "";
		private string mstr_MobileAppListingType_Descr = "";
		private DateTime mdte_MobileAppListingType_DateCreated =  DateTime.Today;
		private DateTime mdte_MobileAppListingType_DateChanged =  DateTime.Today;
		private string mstr_MobileAppListingType_ChangedBy = "";
		private string mstr_MobileAppListingType_CssClass_Listing = "";
		private string mstr_MobileAppListingType_CssClass_Detail = "";
		/// <summary>
		/// Three root-relative link strings for the category, the subcategory and the listing
		/// detail page. Their setters send no change notification.
		/// </summary>
		private string mstr_DirectoryLink_RootRelativeCategoryLink = "";
		private string mstr_DirectoryLink_RootRelativeSubCategoryLink = "";
		private string mstr_DirectoryLink_RootRelativeListingDetailLink = "";
		/// <summary>
		/// The four collections start as empty lists, so their getters return a usable list on a
		/// new instance. Their setters replace the list reference without checking for null.
		/// </summary>
		private List<WC_Coupon> mlst_Coupons =  new List<WC_Coupon> ();
		private List<WC_AffPro> mlst_Affiliations =  new List<WC_AffPro> ();
		private List<WC_ProfileRelation> mlst_PrimaryRelations =  new List<WC_ProfileRelation> ();
		private List<WC_SocialMedia> mlst_SocialMedia =  new List<WC_SocialMedia> ();

		#region " ... Generate Property Code ... "
#region "properties"
		/// <summary>
		/// In every property of this class with a setter, the setter assigns the field first and
		/// then, where it notifies at all, calls OnPropertyChanged. A handler reading the property
		/// therefore sees the new value. There is no equality check, so assigning the same value
		/// again still raises a notification.
		/// </summary>
		[WC_DataStructure(true)]public int ListingID
		{
			get
			{
				return mint_ListingID;
			}
			set
			{
				mint_ListingID = value;
				// The event argument carries the property name as a string literal. Renaming the
				// property without editing this literal would keep announcing the old name.
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingID"));
			}
		}
		
			/// <summary>
			/// Setting this does not touch Profile_ProfileId.
			/// </summary>
			[WC_DataStructure(true)]public int ProfileID
			{
				get
				{
					return mint_ProfileID;
				}
				set
				{
					mint_ProfileID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID"));
				}
			}
			
			/// <summary>
			/// Independent of ListingCategory_CategoryID and ListingSubCategory_CategoryID; a
			/// caller that changes the category must update those itself if it relies on them.
			/// </summary>
			[WC_DataStructure(true)]public int CategoryID
			{
				get
				{
					return mint_CategoryID;
				}
				set
				{
					mint_CategoryID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CategoryID"));
				}
			}
			
			[WC_DataStructure(true)]public int SubCategoryID
			{
				get
				{
					return mint_SubCategoryID;
				}
				set
				{
					mint_SubCategoryID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SubCategoryID"));
				}
			}
			
			/// <summary>
			/// Any string, including null or "", is stored unchanged. ProperDisplayName is not
			/// recomputed from it.
			/// </summary>
			[WC_DataStructure(true)]public string DisplayName
			{
				get
				{
					return mstr_DisplayName;
				}
				set
				{
					mstr_DisplayName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DisplayName"));
				}
			}
			
			[WC_DataStructure(true)]public string Website
			{
				get
				{
					return mstr_Website;
				}
				set
				{
					mstr_Website = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Website"));
				}
			}
			
			[WC_DataStructure(true)]public string Email
			{
				get
				{
					return mstr_Email;
				}
				set
				{
					mstr_Email = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Email"));
				}
			}
			
			[WC_DataStructure(true)]public string Descr
			{
				get
				{
					return mstr_Descr;
				}
				set
				{
					mstr_Descr = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
				}
			}
			
			/// <summary>
			/// Changing this flag does not adjust DateExpires, and DateExpires is not checked
			/// against today's date anywhere in this class.
			/// </summary>
			[WC_DataStructure(true)]public bool Expires
			{
				get
				{
					return mbol_Expires;
				}
				set
				{
					mbol_Expires = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Expires"));
				}
			}
			
			[WC_DataStructure(true)]public string Keywords
			{
				get
				{
					return mstr_Keywords;
				}
				set
				{
					mstr_Keywords = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Keywords"));
				}
			}
			
			[WC_DataStructure(true)]public bool WebListing
			{
				get
				{
					return mbol_WebListing;
				}
				set
				{
					mbol_WebListing = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebListing"));
				}
			}
			
			[WC_DataStructure(true)]public bool PrintListing
			{
				get
				{
					return mbol_PrintListing;
				}
				set
				{
					mbol_PrintListing = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PrintListing"));
				}
			}
			
			[WC_DataStructure(true)]public bool PrimaryListing
			{
				get
				{
					return mbol_PrimaryListing;
				}
				set
				{
					mbol_PrimaryListing = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PrimaryListing"));
				}
			}
			
			/// <summary>
			/// Only stores the flag; nothing here hides or filters an inactive listing.
			/// </summary>
			[WC_DataStructure(true)]public bool Active
			{
				get
				{
					return mbol_Active;
				}
				set
				{
					mbol_Active = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Active"));
				}
			}
			
			[WC_DataStructure(true)]public string Directions
			{
				get
				{
					return mstr_Directions;
				}
				set
				{
					mstr_Directions = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Directions"));
				}
			}
			
			/// <summary>
			/// Setting an address part leaves ProperAddress1, ProperAddressCombined_ASCII and
			/// ProperAddressCombined_HTML as they were.
			/// </summary>
			[WC_DataStructure(true)]public string Address1
			{
				get
				{
					return mstr_Address1;
				}
				set
				{
					mstr_Address1 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Address1"));
				}
			}
			
			[WC_DataStructure(true)]public string Address2
			{
				get
				{
					return mstr_Address2;
				}
				set
				{
					mstr_Address2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Address2"));
				}
			}
			
			[WC_DataStructure(true)]public string City
			{
				get
				{
					return mstr_City;
				}
				set
				{
					mstr_City = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("City"));
				}
			}
			
			[WC_DataStructure(true)]public string State
			{
				get
				{
					return mstr_State;
				}
				set
				{
					mstr_State = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("State"));
				}
			}
			
			[WC_DataStructure(true)]public string Zip
			{
				get
				{
					return mstr_Zip;
				}
				set
				{
					mstr_Zip = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Zip"));
				}
			}
			
			/// <summary>
			/// Kept apart from Zip; there is no property here that returns the two joined.
			/// </summary>
			[WC_DataStructure(true)]public string ZipExt
			{
				get
				{
					return mstr_ZipExt;
				}
				set
				{
					mstr_ZipExt = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ZipExt"));
				}
			}
			
			/// <summary>
			/// An int id; the Profile_SoldByUserName string is not refreshed when it changes.
			/// </summary>
			[WC_DataStructure(true)]public int SoldBy
			{
				get
				{
					return mint_SoldBy;
				}
				set
				{
					mint_SoldBy = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SoldBy"));
				}
			}
			
			[WC_DataStructure(true)]public string ChangedBy
			{
				get
				{
					return mstr_ChangedBy;
				}
				set
				{
					mstr_ChangedBy = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
				}
			}
			
			/// <summary>
			/// Nothing in this class sets DateCreated on its own. It stays at the construction day
			/// until assigned, for example when a loader copies in a stored value.
			/// </summary>
			[WC_DataStructure(true)]public DateTime DateCreated
			{
				get
				{
					return mdte_DateCreated;
				}
				set
				{
					mdte_DateCreated = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
				}
			}
			
			/// <summary>
			/// No setter in this class updates DateChanged or ChangedBy, so editing other
			/// properties leaves both at their previous values.
			/// </summary>
			[WC_DataStructure(true)]public DateTime DateChanged
			{
				get
				{
					return mdte_DateChanged;
				}
				set
				{
					mdte_DateChanged = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
				}
			}
			
			[WC_DataStructure(true)]public string BusinessLogo
			{
				get
				{
					return mstr_BusinessLogo;
				}
				set
				{
					mstr_BusinessLogo = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BusinessLogo"));
				}
			}
			
			[WC_DataStructure(true)]public string ListingPrefix
			{
				get
				{
					return mstr_ListingPrefix;
				}
				set
				{
					mstr_ListingPrefix = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingPrefix"));
				}
			}
			
			/// <summary>
			/// Stores the flag alone; the colour, border and font properties keep their values
			/// whichever way it is set.
			/// </summary>
			[WC_DataStructure(true)]public bool DefaultAppearance
			{
				get
				{
					return mbol_DefaultAppearance;
				}
				set
				{
					mbol_DefaultAppearance = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DefaultAppearance"));
				}
			}
			
			[WC_DataStructure(true)]public string ColorHighLightBox
			{
				get
				{
					return mstr_ColorHighLightBox;
				}
				set
				{
					mstr_ColorHighLightBox = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ColorHighLightBox"));
				}
			}
			
			[WC_DataStructure(true)]public string ColorFont
			{
				get
				{
					return mstr_ColorFont;
				}
				set
				{
					mstr_ColorFont = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ColorFont"));
				}
			}
			
			[WC_DataStructure(true)]public string ColorBorder
			{
				get
				{
					return mstr_ColorBorder;
				}
				set
				{
					mstr_ColorBorder = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ColorBorder"));
				}
			}
			
			/// <summary>
			/// Accepts any int, including 0 and negative values, since there is no range check.
			/// </summary>
			[WC_DataStructure(true)]public int BorderSize
			{
				get
				{
					return mint_BorderSize;
				}
				set
				{
					mint_BorderSize = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BorderSize"));
				}
			}
			
			[WC_DataStructure(true)]public string FontStyle
			{
				get
				{
					return mstr_FontStyle;
				}
				set
				{
					mstr_FontStyle = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FontStyle"));
				}
			}
			
			[WC_DataStructure(true)]public int FontSize
			{
				get
				{
					return mint_FontSize;
				}
				set
				{
					mint_FontSize = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FontSize"));
				}
			}
			
			/// <summary>
			/// Stores the flag alone; it is not checked against Longitude, Latitude or MapURL being
			/// filled in.
			/// </summary>
			[WC_DataStructure(true)]public bool ShowMap
			{
				get
				{
					return mbol_ShowMap;
				}
				set
				{
					mbol_ShowMap = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShowMap"));
				}
			}
			
			[WC_DataStructure(true)]public bool ShowAddress
			{
				get
				{
					return mbol_ShowAddress;
				}
				set
				{
					mbol_ShowAddress = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShowAddress"));
				}
			}
			
			[WC_DataStructure(true)]public bool ShowPhone
			{
				get
				{
					return mbol_ShowPhone;
				}
				set
				{
					mbol_ShowPhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShowPhone"));
				}
			}
			
			[WC_DataStructure(true)]public bool ShowFax
			{
				get
				{
					return mbol_ShowFax;
				}
				set
				{
					mbol_ShowFax = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShowFax"));
				}
			}
			
			[WC_DataStructure(true)]public bool ShowBusDescr
			{
				get
				{
					return mbol_ShowBusDescr;
				}
				set
				{
					mbol_ShowBusDescr = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShowBusDescr"));
				}
			}
			
			[WC_DataStructure(true)]public bool ShowWebsite
			{
				get
				{
					return mbol_ShowWebsite;
				}
				set
				{
					mbol_ShowWebsite = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShowWebsite"));
				}
			}
			
			[WC_DataStructure(true)]public bool ShowEmail
			{
				get
				{
					return mbol_ShowEmail;
				}
				set
				{
					mbol_ShowEmail = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShowEmail"));
				}
			}
			
			/// <summary>
			/// Kept as text. A caller that needs a number must parse it, and a value written with a
			/// comma as the decimal mark will parse differently under a culture that uses a dot.
			/// </summary>
			[WC_DataStructure(true)]public string Longitude
			{
				get
				{
					return mstr_Longitude;
				}
				set
				{
					mstr_Longitude = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Longitude"));
				}
			}
			
			[WC_DataStructure(true)]public string Latitude
			{
				get
				{
					return mstr_Latitude;
				}
				set
				{
					mstr_Latitude = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Latitude"));
				}
			}
			
			[WC_DataStructure(true)]public string MapURL
			{
				get
				{
					return mstr_MapURL;
				}
				set
				{
					mstr_MapURL = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MapURL"));
				}
			}
			
			[WC_DataStructure(true)]public string ListingNotes
			{
				get
				{
					return mstr_ListingNotes;
				}
				set
				{
					mstr_ListingNotes = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingNotes"));
				}
			}
			
			/// <summary>
			/// Assigned and returned exactly as given; no encoding or validation happens in this
			/// class.
			/// </summary>
			[WC_DataStructure(true)]public string HTMLOverride
			{
				get
				{
					return mstr_HTMLOverride;
				}
				set
				{
					mstr_HTMLOverride = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("HTMLOverride"));
				}
			}
			
			[WC_DataStructure(true)]public string WebsiteRedirect
			{
				get
				{
					return mstr_WebsiteRedirect;
				}
				set
				{
					mstr_WebsiteRedirect = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebsiteRedirect"));
				}
			}
			
			/// <summary>
			/// Stores the date only. Whether a listing has expired is not computed here, and
			/// Expires is not set from this value.
			/// </summary>
			[WC_DataStructure(true)]public DateTime DateExpires
			{
				get
				{
					return mdte_DateExpires;
				}
				set
				{
					mdte_DateExpires = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateExpires"));
				}
			}
			
			[WC_DataStructure(true)]public string Phone
			{
				get
				{
					return mstr_Phone;
				}
				set
				{
					mstr_Phone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Phone"));
				}
			}
			
			[WC_DataStructure(true)]public string Phone2
			{
				get
				{
					return mstr_Phone2;
				}
				set
				{
					mstr_Phone2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Phone2"));
				}
			}
			
			[WC_DataStructure(true)]public string Fax
			{
				get
				{
					return mstr_Fax;
				}
				set
				{
					mstr_Fax = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Fax"));
				}
			}
			
			[WC_DataStructure(true)]public string Rep
			{
				get
				{
					return mstr_Rep;
				}
				set
				{
					mstr_Rep = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Rep"));
				}
			}
			
			/// <summary>
			/// This flag and OverrideSystemPreferences are stored and announced like any other
			/// property; this class reads neither of them.
			/// </summary>
			[WC_DataStructure(true)]public bool OverrideProfileSettings
			{
				get
				{
					return mbol_OverrideProfileSettings;
				}
				set
				{
					mbol_OverrideProfileSettings = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OverrideProfileSettings"));
				}
			}
			
			[WC_DataStructure(true)]public bool OverrideSystemPreferences
			{
				get
				{
					return mbol_OverrideSystemPreferences;
				}
				set
				{
					mbol_OverrideSystemPreferences = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OverrideSystemPreferences"));
				}
			}
			
			/// <summary>
			/// Any int is accepted; ordering by this value, if any, is done by callers.
			/// </summary>
			[WC_DataStructure(true)]public int RotateOrder
			{
				get
				{
					return mint_RotateOrder;
				}
				set
				{
					mint_RotateOrder = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("RotateOrder"));
				}
			}
			
			[WC_DataStructure(true)]public int EntityID
			{
				get
				{
					return mint_EntityID;
				}
				set
				{
					mint_EntityID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EntityID"));
				}
			}
			
			/// <summary>
			/// Setting this does not change ListingType_ListingTypeID or any other ListingType_
			/// value.
			/// </summary>
			[WC_DataStructure(true)]public int ListingTypeID
			{
				get
				{
					return mint_ListingTypeID;
				}
				set
				{
					mint_ListingTypeID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeID"));
				}
			}
			
			[WC_DataStructure(true)]public string ShortDescr
			{
				get
				{
					return mstr_ShortDescr;
				}
				set
				{
					mstr_ShortDescr = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ShortDescr"));
				}
			}
			
			[WC_DataStructure(true)]public string ProductsAndServices
			{
				get
				{
					return mstr_ProductsAndServices;
				}
				set
				{
					mstr_ProductsAndServices = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProductsAndServices"));
				}
			}
			
			[WC_DataStructure(true)]public int DetailsListingTypeID
			{
				get
				{
					return mint_DetailsListingTypeID;
				}
				set
				{
					mint_DetailsListingTypeID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DetailsListingTypeID"));
				}
			}
			
			/// <summary>
			/// The last property carrying [WC_DataStructure(true)]; none of the properties after it
			/// have that attribute.
			/// </summary>
			[WC_DataStructure(true)]public int MobileAppListingTypeID
			{
				get
				{
					return mint_MobileAppListingTypeID;
				}
				set
				{
					mint_MobileAppListingTypeID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingTypeID"));
				}
			}
			
			/// <summary>
			/// Has no [WC_DataStructure(true)] attribute and no change notification, so listeners
			/// are not told when it changes.
			/// </summary>
			public string RandomSort
			{
				get
				{
					return mstr_RandomSort;
				}
				set
				{
					// Only the field is written; OnPropertyChanged is not called from this setter.
					mstr_RandomSort = value;
				}
			}
			
			/// <summary>
			/// First of the Proper group. These properties notify on set but have no attribute, and
			/// each is independent of the raw listing property with the matching name.
			/// </summary>
			public string ProperDisplayName
			{
				get
				{
					return mstr_ProperDisplayName;
				}
				set
				{
					mstr_ProperDisplayName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperDisplayName"));
				}
			}
			
			public string ProperSort
			{
				get
				{
					return mstr_ProperSort;
				}
				set
				{
					mstr_ProperSort = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperSort"));
				}
			}
			
			public string ProperAddress1
			{
				get
				{
					return mstr_ProperAddress1;
				}
				set
				{
					mstr_ProperAddress1 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperAddress1"));
				}
			}
			
			public string ProperAddress2
			{
				get
				{
					return mstr_ProperAddress2;
				}
				set
				{
					mstr_ProperAddress2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperAddress2"));
				}
			}
			
			public string ProperCity
			{
				get
				{
					return mstr_ProperCity;
				}
				set
				{
					mstr_ProperCity = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperCity"));
				}
			}
			
			public string ProperState
			{
				get
				{
					return mstr_ProperState;
				}
				set
				{
					mstr_ProperState = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperState"));
				}
			}
			
			public string ProperZip
			{
				get
				{
					return mstr_ProperZip;
				}
				set
				{
					mstr_ProperZip = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperZip"));
				}
			}
			
			public string ProperZipExt
			{
				get
				{
					return mstr_ProperZipExt;
				}
				set
				{
					mstr_ProperZipExt = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperZipExt"));
				}
			}
			
			public string ProperWorkPhone
			{
				get
				{
					return mstr_ProperWorkPhone;
				}
				set
				{
					mstr_ProperWorkPhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperWorkPhone"));
				}
			}
			
			public string ProperHomeOtherPhone
			{
				get
				{
					return mstr_ProperHomeOtherPhone;
				}
				set
				{
					mstr_ProperHomeOtherPhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperHomeOtherPhone"));
				}
			}
			
			public string ProperWebsite
			{
				get
				{
					return mstr_ProperWebsite;
				}
				set
				{
					mstr_ProperWebsite = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperWebsite"));
				}
			}
			
			public string ProperFax
			{
				get
				{
					return mstr_ProperFax;
				}
				set
				{
					mstr_ProperFax = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperFax"));
				}
			}
			
			public string ProperEmail
			{
				get
				{
					return mstr_ProperEmail;
				}
				set
				{
					mstr_ProperEmail = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperEmail"));
				}
			}
			
			public string ProperDescr
			{
				get
				{
					return mstr_ProperDescr;
				}
				set
				{
					mstr_ProperDescr = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperDescr"));
				}
			}
			
			public string ProperShortDescr
			{
				get
				{
					return mstr_ProperShortDescr;
				}
				set
				{
					mstr_ProperShortDescr = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperShortDescr"));
				}
			}
			
			/// <summary>
			/// Holds whatever combined text a caller assigns; it is not built from ProperAddress1,
			/// ProperCity or the others, and it does not change when they do.
			/// </summary>
			public string ProperAddressCombined_ASCII
			{
				get
				{
					return mstr_ProperAddressCombined_ASCII;
				}
				set
				{
					mstr_ProperAddressCombined_ASCII = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperAddressCombined_ASCII"));
				}
			}
			
			/// <summary>
			/// The HTML-form counterpart of ProperAddressCombined_ASCII. The two are set separately
			/// and can hold different addresses.
			/// </summary>
			public string ProperAddressCombined_HTML
			{
				get
				{
					return mstr_ProperAddressCombined_HTML;
				}
				set
				{
					mstr_ProperAddressCombined_HTML = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProperAddressCombined_HTML"));
				}
			}
			
			/// <summary>
			/// Distinct from ProfileID; the two ids only match if the caller assigns both.
			/// </summary>
			public int Profile_ProfileId
			{
				get
				{
					return mint_Profile_ProfileId;
				}
				set
				{
					mint_Profile_ProfileId = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_ProfileId"));
				}
			}
			
			/// <summary>
			/// A bool that this class does not use to choose between Profile_OrgName and the
			/// personal name fields.
			/// </summary>
			public bool Profile_OrgInd
			{
				get
				{
					return mbol_Profile_OrgInd;
				}
				set
				{
					mbol_Profile_OrgInd = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_OrgInd"));
				}
			}
			
			public string Profile_OrgName
			{
				get
				{
					return mstr_Profile_OrgName;
				}
				set
				{
					mstr_Profile_OrgName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_OrgName"));
				}
			}
			
			public string Profile_FirstName
			{
				get
				{
					return mstr_Profile_FirstName;
				}
				set
				{
					mstr_Profile_FirstName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_FirstName"));
				}
			}
			
			public string Profile_LastName
			{
				get
				{
					return mstr_Profile_LastName;
				}
				set
				{
					mstr_Profile_LastName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_LastName"));
				}
			}
			
			public string Profile_Mi
			{
				get
				{
					return mstr_Profile_Mi;
				}
				set
				{
					mstr_Profile_Mi = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Mi"));
				}
			}
			
			public string Profile_Prefix
			{
				get
				{
					return mstr_Profile_Prefix;
				}
				set
				{
					mstr_Profile_Prefix = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Prefix"));
				}
			}
			
			public string Profile_Suffix
			{
				get
				{
					return mstr_Profile_Suffix;
				}
				set
				{
					mstr_Profile_Suffix = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Suffix"));
				}
			}
			
			public string Profile_Title
			{
				get
				{
					return mstr_Profile_Title;
				}
				set
				{
					mstr_Profile_Title = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Title"));
				}
			}
			
			public string Profile_Address1
			{
				get
				{
					return mstr_Profile_Address1;
				}
				set
				{
					mstr_Profile_Address1 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Address1"));
				}
			}
			
			public string Profile_Address2
			{
				get
				{
					return mstr_Profile_Address2;
				}
				set
				{
					mstr_Profile_Address2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Address2"));
				}
			}
			
			public string Profile_City
			{
				get
				{
					return mstr_Profile_City;
				}
				set
				{
					mstr_Profile_City = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_City"));
				}
			}
			
			public string Profile_State
			{
				get
				{
					return mstr_Profile_State;
				}
				set
				{
					mstr_Profile_State = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_State"));
				}
			}
			
			public string Profile_Zip
			{
				get
				{
					return mstr_Profile_Zip;
				}
				set
				{
					mstr_Profile_Zip = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Zip"));
				}
			}
			
			public string Profile_ZipExt
			{
				get
				{
					return mstr_Profile_ZipExt;
				}
				set
				{
					mstr_Profile_ZipExt = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_ZipExt"));
				}
			}
			
			public string Profile_County
			{
				get
				{
					return mstr_Profile_County;
				}
				set
				{
					mstr_Profile_County = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_County"));
				}
			}
			
			public string Profile_Country
			{
				get
				{
					return mstr_Profile_Country;
				}
				set
				{
					mstr_Profile_Country = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Country"));
				}
			}
			
			public string Profile_WorkPhone
			{
				get
				{
					return mstr_Profile_WorkPhone;
				}
				set
				{
					mstr_Profile_WorkPhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_WorkPhone"));
				}
			}
			
			public string Profile_PhoneDefault
			{
				get
				{
					return mstr_Profile_PhoneDefault;
				}
				set
				{
					mstr_Profile_PhoneDefault = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_PhoneDefault"));
				}
			}
			
			public string Profile_HomePhone
			{
				get
				{
					return mstr_Profile_HomePhone;
				}
				set
				{
					mstr_Profile_HomePhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_HomePhone"));
				}
			}
			
			public string Profile_CellPhone
			{
				get
				{
					return mstr_Profile_CellPhone;
				}
				set
				{
					mstr_Profile_CellPhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_CellPhone"));
				}
			}
			
			public string Profile_Ext
			{
				get
				{
					return mstr_Profile_Ext;
				}
				set
				{
					mstr_Profile_Ext = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Ext"));
				}
			}
			
			public string Profile_Fax
			{
				get
				{
					return mstr_Profile_Fax;
				}
				set
				{
					mstr_Profile_Fax = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Fax"));
				}
			}
			
			public string Profile_Email
			{
				get
				{
					return mstr_Profile_Email;
				}
				set
				{
					mstr_Profile_Email = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Email"));
				}
			}
			
			public string Profile_Website
			{
				get
				{
					return mstr_Profile_Website;
				}
				set
				{
					mstr_Profile_Website = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Website"));
				}
			}
			
			public bool Profile_Member
			{
				get
				{
					return mbol_Profile_Member;
				}
				set
				{
					mbol_Profile_Member = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Member"));
				}
			}
			
			public bool Profile_Prospect
			{
				get
				{
					return mbol_Profile_Prospect;
				}
				set
				{
					mbol_Profile_Prospect = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Prospect"));
				}
			}
			
			public bool Profile_Employee
			{
				get
				{
					return mbol_Profile_Employee;
				}
				set
				{
					mbol_Profile_Employee = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Employee"));
				}
			}
			
			public bool Profile_Vendor
			{
				get
				{
					return mbol_Profile_Vendor;
				}
				set
				{
					mbol_Profile_Vendor = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Vendor"));
				}
			}
			
			public string Profile_ReportName
			{
				get
				{
					return mstr_Profile_ReportName;
				}
				set
				{
					mstr_Profile_ReportName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_ReportName"));
				}
			}
			
			public string Profile_ASF
			{
				get
				{
					return mstr_Profile_ASF;
				}
				set
				{
					mstr_Profile_ASF = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_ASF"));
				}
			}
			
			/// <summary>
			/// A double, so a fractional count assigned here is kept exactly as given.
			/// </summary>
			public double Profile_EmployeesFT
			{
				get
				{
					return mdbl_Profile_EmployeesFT;
				}
				set
				{
					mdbl_Profile_EmployeesFT = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_EmployeesFT"));
				}
			}
			
			public double Profile_EmployeesPT
			{
				get
				{
					return mdbl_Profile_EmployeesPT;
				}
				set
				{
					mdbl_Profile_EmployeesPT = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_EmployeesPT"));
				}
			}
			
			public string Profile_NAICSCode
			{
				get
				{
					return mstr_Profile_NAICSCode;
				}
				set
				{
					mstr_Profile_NAICSCode = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_NAICSCode"));
				}
			}
			
			public string Profile_SicCode
			{
				get
				{
					return mstr_Profile_SicCode;
				}
				set
				{
					mstr_Profile_SicCode = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_SicCode"));
				}
			}
			
			public string Profile_Referredby
			{
				get
				{
					return mstr_Profile_Referredby;
				}
				set
				{
					mstr_Profile_Referredby = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Referredby"));
				}
			}
			
			public string Profile_SalFormal
			{
				get
				{
					return mstr_Profile_SalFormal;
				}
				set
				{
					mstr_Profile_SalFormal = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_SalFormal"));
				}
			}
			
			public string Profile_SalInformal
			{
				get
				{
					return mstr_Profile_SalInformal;
				}
				set
				{
					mstr_Profile_SalInformal = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_SalInformal"));
				}
			}
			
			public string Profile_SalMailLabel
			{
				get
				{
					return mstr_Profile_SalMailLabel;
				}
				set
				{
					mstr_Profile_SalMailLabel = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_SalMailLabel"));
				}
			}
			
			public string Profile_Sal4
			{
				get
				{
					return mstr_Profile_Sal4;
				}
				set
				{
					mstr_Profile_Sal4 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Sal4"));
				}
			}
			
			public string Profile_Sal5
			{
				get
				{
					return mstr_Profile_Sal5;
				}
				set
				{
					mstr_Profile_Sal5 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Sal5"));
				}
			}
			
			public string Profile_Sal6
			{
				get
				{
					return mstr_Profile_Sal6;
				}
				set
				{
					mstr_Profile_Sal6 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Sal6"));
				}
			}
			
			public string Profile_Gender
			{
				get
				{
					return mstr_Profile_Gender;
				}
				set
				{
					mstr_Profile_Gender = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Gender"));
				}
			}
			
			public string Profile_SSN
			{
				get
				{
					return mstr_Profile_SSN;
				}
				set
				{
					mstr_Profile_SSN = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_SSN"));
				}
			}
			
			public string Profile_TaxID
			{
				get
				{
					return mstr_Profile_TaxID;
				}
				set
				{
					mstr_Profile_TaxID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_TaxID"));
				}
			}
			
			/// <summary>
			/// Defaults to the construction day like the other DateTime fields, so a birth date
			/// that was never loaded reads as today.
			/// </summary>
			public DateTime Profile_BirthDate
			{
				get
				{
					return mdte_Profile_BirthDate;
				}
				set
				{
					mdte_Profile_BirthDate = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_BirthDate"));
				}
			}
			
			public DateTime Profile_DateCreated
			{
				get
				{
					return mdte_Profile_DateCreated;
				}
				set
				{
					mdte_Profile_DateCreated = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_DateCreated"));
				}
			}
			
			public DateTime Profile_DateChanged
			{
				get
				{
					return mdte_Profile_DateChanged;
				}
				set
				{
					mdte_Profile_DateChanged = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_DateChanged"));
				}
			}
			
			/// <summary>
			/// First of ten free-form string slots, UC1 to UC10, each stored and announced with no
			/// interpretation.
			/// </summary>
			public string Profile_UC1
			{
				get
				{
					return mstr_Profile_UC1;
				}
				set
				{
					mstr_Profile_UC1 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC1"));
				}
			}
			
			public string Profile_UC2
			{
				get
				{
					return mstr_Profile_UC2;
				}
				set
				{
					mstr_Profile_UC2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC2"));
				}
			}
			
			public string Profile_UC3
			{
				get
				{
					return mstr_Profile_UC3;
				}
				set
				{
					mstr_Profile_UC3 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC3"));
				}
			}
			
			public string Profile_UC4
			{
				get
				{
					return mstr_Profile_UC4;
				}
				set
				{
					mstr_Profile_UC4 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC4"));
				}
			}
			
			public string Profile_UC5
			{
				get
				{
					return mstr_Profile_UC5;
				}
				set
				{
					mstr_Profile_UC5 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC5"));
				}
			}
			
			public string Profile_UC6
			{
				get
				{
					return mstr_Profile_UC6;
				}
				set
				{
					mstr_Profile_UC6 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC6"));
				}
			}
			
			public string Profile_UC7
			{
				get
				{
					return mstr_Profile_UC7;
				}
				set
				{
					mstr_Profile_UC7 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC7"));
				}
			}
			
			public string Profile_UC8
			{
				get
				{
					return mstr_Profile_UC8;
				}
				set
				{
					mstr_Profile_UC8 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC8"));
				}
			}
			
			public string Profile_UC9
			{
				get
				{
					return mstr_Profile_UC9;
				}
				set
				{
					mstr_Profile_UC9 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC9"));
				}
			}
			
			public string Profile_UC10
			{
				get
				{
					return mstr_Profile_UC10;
				}
				set
				{
					mstr_Profile_UC10 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UC10"));
				}
			}
			
			public string Profile_UserName
			{
				get
				{
					return mstr_Profile_UserName;
				}
				set
				{
					mstr_Profile_UserName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_UserName"));
				}
			}
			
			public string Profile_Password
			{
				get
				{
					return mstr_Profile_Password;
				}
				set
				{
					mstr_Profile_Password = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Password"));
				}
			}
			
			public string Profile_PreferedContact
			{
				get
				{
					return mstr_Profile_PreferedContact;
				}
				set
				{
					mstr_Profile_PreferedContact = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_PreferedContact"));
				}
			}
			
			/// <summary>
			/// Setting this flag leaves Profile_DateInactive unchanged, and the reverse is also
			/// true.
			/// </summary>
			public bool Profile_Inactive
			{
				get
				{
					return mbol_Profile_Inactive;
				}
				set
				{
					mbol_Profile_Inactive = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Inactive"));
				}
			}
			
			public DateTime Profile_DateInactive
			{
				get
				{
					return mdte_Profile_DateInactive;
				}
				set
				{
					mdte_Profile_DateInactive = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_DateInactive"));
				}
			}
			
			public string Profile_CustStatus
			{
				get
				{
					return mstr_Profile_CustStatus;
				}
				set
				{
					mstr_Profile_CustStatus = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_CustStatus"));
				}
			}
			
			public int Profile_SoldBy
			{
				get
				{
					return mint_Profile_SoldBy;
				}
				set
				{
					mint_Profile_SoldBy = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_SoldBy"));
				}
			}
			
			public int Profile_AssignedTo
			{
				get
				{
					return mint_Profile_AssignedTo;
				}
				set
				{
					mint_Profile_AssignedTo = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_AssignedTo"));
				}
			}
			
			public bool Profile_BillManually
			{
				get
				{
					return mbol_Profile_BillManually;
				}
				set
				{
					mbol_Profile_BillManually = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_BillManually"));
				}
			}
			
			public string Profile_PreferredPaymentMethod
			{
				get
				{
					return mstr_Profile_PreferredPaymentMethod;
				}
				set
				{
					mstr_Profile_PreferredPaymentMethod = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_PreferredPaymentMethod"));
				}
			}
			
			public string Profile_CreditRating
			{
				get
				{
					return mstr_Profile_CreditRating;
				}
				set
				{
					mstr_Profile_CreditRating = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_CreditRating"));
				}
			}
			
			public string Profile_DBA
			{
				get
				{
					return mstr_Profile_DBA;
				}
				set
				{
					mstr_Profile_DBA = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_DBA"));
				}
			}
			
			public bool Profile_NoEmail
			{
				get
				{
					return mbol_Profile_NoEmail;
				}
				set
				{
					mbol_Profile_NoEmail = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_NoEmail"));
				}
			}
			
			public string Profile_ImageURL
			{
				get
				{
					return mstr_Profile_ImageURL;
				}
				set
				{
					mstr_Profile_ImageURL = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_ImageURL"));
				}
			}
			
			public bool Profile_NoFax
			{
				get
				{
					return mbol_Profile_NoFax;
				}
				set
				{
					mbol_Profile_NoFax = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_NoFax"));
				}
			}
			
			/// <summary>
			/// An int stored as given; no address is copied or inherited by this class when it
			/// changes.
			/// </summary>
			public int Profile_InheritAddressFrom
			{
				get
				{
					return mint_Profile_InheritAddressFrom;
				}
				set
				{
					mint_Profile_InheritAddressFrom = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_InheritAddressFrom"));
				}
			}
			
			public string Profile_PreferredEmailType
			{
				get
				{
					return mstr_Profile_PreferredEmailType;
				}
				set
				{
					mstr_Profile_PreferredEmailType = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_PreferredEmailType"));
				}
			}
			
			/// <summary>
			/// Like Profile_InheritAddressFrom, only stored; no phone value is copied because of
			/// it.
			/// </summary>
			public int Profile_InheritPhoneFrom
			{
				get
				{
					return mint_Profile_InheritPhoneFrom;
				}
				set
				{
					mint_Profile_InheritPhoneFrom = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_InheritPhoneFrom"));
				}
			}
			
			public DateTime Profile_NextContactDate
			{
				get
				{
					return mdte_Profile_NextContactDate;
				}
				set
				{
					mdte_Profile_NextContactDate = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_NextContactDate"));
				}
			}
			
			/// <summary>
			/// Separate from the listing's RotateOrder; changing one does not affect the other.
			/// </summary>
			public int Profile_FD_RotateOrder
			{
				get
				{
					return mint_Profile_FD_RotateOrder;
				}
				set
				{
					mint_Profile_FD_RotateOrder = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_FD_RotateOrder"));
				}
			}
			
			/// <summary>
			/// A plain int, 0 by default; nothing here counts or fills it.
			/// </summary>
			public int Profile_Customers
			{
				get
				{
					return mint_Profile_Customers;
				}
				set
				{
					mint_Profile_Customers = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_Customers"));
				}
			}
			
			public string Profile_AssignedToUserName
			{
				get
				{
					return mstr_Profile_AssignedToUserName;
				}
				set
				{
					mstr_Profile_AssignedToUserName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_AssignedToUserName"));
				}
			}
			
			public string Profile_SoldByUserName
			{
				get
				{
					return mstr_Profile_SoldByUserName;
				}
				set
				{
					mstr_Profile_SoldByUserName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_SoldByUserName"));
				}
			}
			
			/// <summary>
			/// A double. Sums of such amounts can pick up small binary rounding errors, so exact
			/// comparisons are unreliable.
			/// </summary>
			public double Profile_AnnualDues
			{
				get
				{
					return mdbl_Profile_AnnualDues;
				}
				set
				{
					mdbl_Profile_AnnualDues = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Profile_AnnualDues"));
				}
			}
			
			/// <summary>
			/// The MC_ group's own id, unrelated in code to ProfileID or Profile_ProfileId.
			/// </summary>
			public int MC_ProfileID
			{
				get
				{
					return mint_MC_ProfileID;
				}
				set
				{
					mint_MC_ProfileID = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_ProfileID"));
				}
			}
			
			public string MC_ReportName
			{
				get
				{
					return mstr_MC_ReportName;
				}
				set
				{
					mstr_MC_ReportName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_ReportName"));
				}
			}
			
			public string MC_ASF
			{
				get
				{
					return mstr_MC_ASF;
				}
				set
				{
					mstr_MC_ASF = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_ASF"));
				}
			}
			
			public string MC_FirstName
			{
				get
				{
					return mstr_MC_FirstName;
				}
				set
				{
					mstr_MC_FirstName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_FirstName"));
				}
			}
			
			public string MC_LastName
			{
				get
				{
					return mstr_MC_LastName;
				}
				set
				{
					mstr_MC_LastName = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_LastName"));
				}
			}
			
			public string MC_MI
			{
				get
				{
					return mstr_MC_MI;
				}
				set
				{
					mstr_MC_MI = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_MI"));
				}
			}
			
			public string MC_Prefix
			{
				get
				{
					return mstr_MC_Prefix;
				}
				set
				{
					mstr_MC_Prefix = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Prefix"));
				}
			}
			
			public string MC_Suffix
			{
				get
				{
					return mstr_MC_Suffix;
				}
				set
				{
					mstr_MC_Suffix = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Suffix"));
				}
			}
			
			public string MC_Address1
			{
				get
				{
					return mstr_MC_Address1;
				}
				set
				{
					mstr_MC_Address1 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Address1"));
				}
			}
			
			public string MC_Address2
			{
				get
				{
					return mstr_MC_Address2;
				}
				set
				{
					mstr_MC_Address2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Address2"));
				}
			}
			
			public string MC_City
			{
				get
				{
					return mstr_MC_City;
				}
				set
				{
					mstr_MC_City = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_City"));
				}
			}
			
			public string MC_State
			{
				get
				{
					return mstr_MC_State;
				}
				set
				{
					mstr_MC_State = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_State"));
				}
			}
			
			public string MC_Zip
			{
				get
				{
					return mstr_MC_Zip;
				}
				set
				{
					mstr_MC_Zip = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Zip"));
				}
			}
			
			public string MC_ZipExt
			{
				get
				{
					return mstr_MC_ZipExt;
				}
				set
				{
					mstr_MC_ZipExt = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_ZipExt"));
				}
			}
			
			public string MC_County
			{
				get
				{
					return mstr_MC_County;
				}
				set
				{
					mstr_MC_County = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_County"));
				}
			}
			
			public string MC_Country
			{
				get
				{
					return mstr_MC_Country;
				}
				set
				{
					mstr_MC_Country = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Country"));
				}
			}
			
			public string MC_RelationTitle
			{
				get
				{
					return mstr_MC_RelationTitle;
				}
				set
				{
					mstr_MC_RelationTitle = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_RelationTitle"));
				}
			}
			
			public string MC_PersonalTitle
			{
				get
				{
					return mstr_MC_PersonalTitle;
				}
				set
				{
					mstr_MC_PersonalTitle = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_PersonalTitle"));
				}
			}
			
			public string MC_WorkPhone
			{
				get
				{
					return mstr_MC_WorkPhone;
				}
				set
				{
					mstr_MC_WorkPhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_WorkPhone"));
				}
			}
			
			public string MC_HomePhone
			{
				get
				{
					return mstr_MC_HomePhone;
				}
				set
				{
					mstr_MC_HomePhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_HomePhone"));
				}
			}
			
			public string MC_CellPhone
			{
				get
				{
					return mstr_MC_CellPhone;
				}
				set
				{
					mstr_MC_CellPhone = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_CellPhone"));
				}
			}
			
			public string MC_Ext
			{
				get
				{
					return mstr_MC_Ext;
				}
				set
				{
					mstr_MC_Ext = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Ext"));
				}
			}
			
			public string MC_Fax
			{
				get
				{
					return mstr_MC_Fax;
				}
				set
				{
					mstr_MC_Fax = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Fax"));
				}
			}
			
			public string MC_Email
			{
				get
				{
					return mstr_MC_Email;
				}
				set
				{
					mstr_MC_Email = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Email"));
				}
			}
			
			public string MC_Website
			{
				get
				{
					return mstr_MC_Website;
				}
				set
				{
					mstr_MC_Website = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Website"));
				}
			}
			
			/// <summary>
			/// This flag and MC_Prospect are independent bools; both can be true or both false at
			/// once.
			/// </summary>
			public bool MC_Member
			{
				get
				{
					return mbol_MC_Member;
				}
				set
				{
					mbol_MC_Member = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Member"));
				}
			}
			
			public bool MC_Prospect
			{
				get
				{
					return mbol_MC_Prospect;
				}
				set
				{
					mbol_MC_Prospect = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_Prospect"));
				}
			}
			
			public string MC_PhoneDefault
			{
				get
				{
					return mstr_MC_PhoneDefault;
				}
				set
				{
					mstr_MC_PhoneDefault = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MC_PhoneDefault"));
				}
			}
			
			/// <summary>
			/// First of the mailing address strings. They are stored apart from the billing set and
			/// from the listing and Profile_ addresses.
			/// </summary>
			public string ProfileAddress_MailingAddress1
			{
				get
				{
					return mstr_ProfileAddress_MailingAddress1;
				}
				set
				{
					mstr_ProfileAddress_MailingAddress1 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_MailingAddress1"));
				}
			}
			
			public string ProfileAddress_MailingAddress2
			{
				get
				{
					return mstr_ProfileAddress_MailingAddress2;
				}
				set
				{
					mstr_ProfileAddress_MailingAddress2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_MailingAddress2"));
				}
			}
			
			public string ProfileAddress_MailingCity
			{
				get
				{
					return mstr_ProfileAddress_MailingCity;
				}
				set
				{
					mstr_ProfileAddress_MailingCity = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_MailingCity"));
				}
			}
			
			public string ProfileAddress_MailingState
			{
				get
				{
					return mstr_ProfileAddress_MailingState;
				}
				set
				{
					mstr_ProfileAddress_MailingState = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_MailingState"));
				}
			}
			
			public string ProfileAddress_MailingZip
			{
				get
				{
					return mstr_ProfileAddress_MailingZip;
				}
				set
				{
					mstr_ProfileAddress_MailingZip = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_MailingZip"));
				}
			}
			
			public string ProfileAddress_MailingZipExt
			{
				get
				{
					return mstr_ProfileAddress_MailingZipExt;
				}
				set
				{
					mstr_ProfileAddress_MailingZipExt = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_MailingZipExt"));
				}
			}
			
			/// <summary>
			/// First of the billing address strings, which mirror the mailing set field for field
			/// but are assigned separately.
			/// </summary>
			public string ProfileAddress_BillingAddress1
			{
				get
				{
					return mstr_ProfileAddress_BillingAddress1;
				}
				set
				{
					mstr_ProfileAddress_BillingAddress1 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_BillingAddress1"));
				}
			}
			
			public string ProfileAddress_BillingAddress2
			{
				get
				{
					return mstr_ProfileAddress_BillingAddress2;
				}
				set
				{
					mstr_ProfileAddress_BillingAddress2 = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_BillingAddress2"));
				}
			}
			
			public string ProfileAddress_BillingCity
			{
				get
				{
					return mstr_ProfileAddress_BillingCity;
				}
				set
				{
					mstr_ProfileAddress_BillingCity = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_BillingCity"));
				}
			}
			
			public string ProfileAddress_BillingState
			{
				get
				{
					return mstr_ProfileAddress_BillingState;
				}
				set
				{
					mstr_ProfileAddress_BillingState = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_BillingState"));
				}
			}
			
			public string ProfileAddress_BillingZip
			{
				get
				{
					return mstr_ProfileAddress_BillingZip;
				}
				set
				{
					mstr_ProfileAddress_BillingZip = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_BillingZip"));
				}
			}
			
			public string ProfileAddress_BillingZipExt
			{
				get
				{
					return mstr_ProfileAddress_BillingZipExt;
				}
				set
				{
					mstr_ProfileAddress_BillingZipExt = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileAddress_BillingZipExt"));
				}
			}
			
			/// <summary>
			/// The setter announces only "Member_MemberSince". The derived Year, Month, MonthName
			/// and Day properties change value too, but no notification names them.
			/// </summary>
			public DateTime Member_MemberSince
			{
				get
				{
					return mdte_Member_MemberSince;
				}
				set
				{
					mdte_Member_MemberSince = value;
					OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Member_MemberSince"));
				}
			}
			
			//READ ONLY Member_MemberSince_Year
						public int Member_MemberSince_Year
						{
							// The value is read from mdte_Member_MemberSince on every call, so it
							// always matches the current date and is never cached.
							get
							{
								// With the default field value this returns the year the object
								// was built.
								return mdte_Member_MemberSince.Year;
							}
						
						}
						
						//READ ONLY Member_MemberSince_Month
						public int Member_MemberSince_Month
						{
							get
							{
								// Returns 1 to 12, taken from the stored date.
								return mdte_Member_MemberSince.Month;
							}
						
						}
						
						//READ ONLY Member_MemberSince_MonthName
						public string Member_MemberSince_MonthName
						{
							get
							{
								// Uses the Microsoft.VisualBasic DateAndTime.MonthName helper, so
								// the project needs that assembly. The name follows the current
								// culture: month 3 gives "March" under an English culture. Because
								// DateTime.Month is always 1 to 12, the argument is always in
								// range.
								return Microsoft.VisualBasic.DateAndTime.MonthName(mdte_Member_MemberSince.Month);
							}
						
						}
						
						//READ ONLY Member_MemberSince_MonthNameAbbreviated
						public string Member_MemberSince_MonthNameAbbreviated
						{
							get
							{
								// The same lookup with abbreviation turned on, so month 3 gives
								// "Mar" under an English culture. It also depends on the current
								// culture at the time of the call.
								return Microsoft.VisualBasic.DateAndTime.MonthName(mdte_Member_MemberSince.Month, true);
							}
						
						}
						
						//READ ONLY Member_MemberSince_Day
						public int Member_MemberSince_Day
						{
							get
							{
								// Returns 1 to 31 from the stored date. It is announced only
								// indirectly, since setting Member_MemberSince raises no
								// notification for this name.
								return mdte_Member_MemberSince.Day;
							}
						
						}
						
						public string Member_MemberSource
						{
							get
							{
								return mstr_Member_MemberSource;
							}
							set
							{
								mstr_Member_MemberSource = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Member_MemberSource"));
							}
						}
						
						/// <summary>
						/// The activity type and mdte_MemberActivity_LastActivityDate are set
						/// separately; neither updates the other.
						/// </summary>
						public string MemberActivity_LastActivityType
						{
							get
							{
								return mstr_MemberActivity_LastActivityType;
							}
							set
							{
								mstr_MemberActivity_LastActivityType = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MemberActivity_LastActivityType"));
							}
						}
						
						public DateTime MemberActivity_LastActivityDate
						{
							get
							{
								return mdte_MemberActivity_LastActivityDate;
							}
							set
							{
								mdte_MemberActivity_LastActivityDate = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MemberActivity_LastActivityDate"));
							}
						}
						
						/// <summary>
						/// Holds the primary listing's category as text, not derived from
						/// CategoryID or ListingCategory_Category.
						/// </summary>
						public string Listing_PrimaryListingCategory
						{
							get
							{
								return mstr_Listing_PrimaryListingCategory;
							}
							set
							{
								mstr_Listing_PrimaryListingCategory = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Listing_PrimaryListingCategory"));
							}
						}
						
						public string Listing_PrimaryListingSubCategory
						{
							get
							{
								return mstr_Listing_PrimaryListingSubCategory;
							}
							set
							{
								mstr_Listing_PrimaryListingSubCategory = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Listing_PrimaryListingSubCategory"));
							}
						}
						
						public string Listing_PrimaryListingDescr
						{
							get
							{
								return mstr_Listing_PrimaryListingDescr;
							}
							set
							{
								mstr_Listing_PrimaryListingDescr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Listing_PrimaryListingDescr"));
							}
						}
						
						/// <summary>
						/// A single string; notes are stored whole and not split or trimmed here.
						/// </summary>
						public string ProfileNotes_Notes
						{
							get
							{
								return mstr_ProfileNotes_Notes;
							}
							set
							{
								mstr_ProfileNotes_Notes = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileNotes_Notes"));
							}
						}
						
						/// <summary>
						/// Independent of the listing's CategoryID and of
						/// ListingSubCategory_CategoryID.
						/// </summary>
						public int ListingCategory_CategoryID
						{
							get
							{
								return mint_ListingCategory_CategoryID;
							}
							set
							{
								mint_ListingCategory_CategoryID = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_CategoryID"));
							}
						}
						
						public string ListingCategory_Category
						{
							get
							{
								return mstr_ListingCategory_Category;
							}
							set
							{
								mstr_ListingCategory_Category = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Category"));
							}
						}
						
						public string ListingCategory_Descr
						{
							get
							{
								return mstr_ListingCategory_Descr;
							}
							set
							{
								mstr_ListingCategory_Descr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Descr"));
							}
						}
						
						public string ListingCategory_Keywords
						{
							get
							{
								return mstr_ListingCategory_Keywords;
							}
							set
							{
								mstr_ListingCategory_Keywords = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Keywords"));
							}
						}
						
						public string ListingCategory_SICCode
						{
							get
							{
								return mstr_ListingCategory_SICCode;
							}
							set
							{
								mstr_ListingCategory_SICCode = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_SICCode"));
							}
						}
						
						public string ListingCategory_NAICSCode
						{
							get
							{
								return mstr_ListingCategory_NAICSCode;
							}
							set
							{
								mstr_ListingCategory_NAICSCode = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_NAICSCode"));
							}
						}
						
						public string ListingCategory_OtherCode1
						{
							get
							{
								return mstr_ListingCategory_OtherCode1;
							}
							set
							{
								mstr_ListingCategory_OtherCode1 = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_OtherCode1"));
							}
						}
						
						public string ListingCategory_OtherCode2
						{
							get
							{
								return mstr_ListingCategory_OtherCode2;
							}
							set
							{
								mstr_ListingCategory_OtherCode2 = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_OtherCode2"));
							}
						}
						
						public DateTime ListingCategory_DateCreated
						{
							get
							{
								return mdte_ListingCategory_DateCreated;
							}
							set
							{
								mdte_ListingCategory_DateCreated = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_DateCreated"));
							}
						}
						
						public DateTime ListingCategory_DateChanged
						{
							get
							{
								return mdte_ListingCategory_DateChanged;
							}
							set
							{
								mdte_ListingCategory_DateChanged = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_DateChanged"));
							}
						}
						
						public string ListingCategory_ChangedBy
						{
							get
							{
								return mstr_ListingCategory_ChangedBy;
							}
							set
							{
								mstr_ListingCategory_ChangedBy = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_ChangedBy"));
							}
						}
						
						public string ListingCategory_RedirectToURL
						{
							get
							{
								return mstr_ListingCategory_RedirectToURL;
							}
							set
							{
								mstr_ListingCategory_RedirectToURL = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_RedirectToURL"));
							}
						}
						
						/// <summary>
						/// This category-level flag and ListingCategory_DateExpires are separate;
						/// neither affects the listing's own Expires or DateExpires.
						/// </summary>
						public bool ListingCategory_Expires
						{
							get
							{
								return mbol_ListingCategory_Expires;
							}
							set
							{
								mbol_ListingCategory_Expires = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Expires"));
							}
						}
						
						public DateTime ListingCategory_DateExpires
						{
							get
							{
								return mdte_ListingCategory_DateExpires;
							}
							set
							{
								mdte_ListingCategory_DateExpires = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_DateExpires"));
							}
						}
						
						/// <summary>
						/// Changing this id does not refresh StandardCategory_StandardCategory.
						/// </summary>
						public int ListingCategory_StandardCategoryID
						{
							get
							{
								return mint_ListingCategory_StandardCategoryID;
							}
							set
							{
								mint_ListingCategory_StandardCategoryID = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingCategory_StandardCategoryID"));
							}
						}
						
						public string StandardCategory_StandardCategory
						{
							get
							{
								return mstr_StandardCategory_StandardCategory;
							}
							set
							{
								mstr_StandardCategory_StandardCategory = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("StandardCategory_StandardCategory"));
							}
						}
						
						/// <summary>
						/// Separate from SubCategoryID; nothing in this class reconciles the two.
						/// </summary>
						public int ListingSubCategory_SubCategoryID
						{
							get
							{
								return mint_ListingSubCategory_SubCategoryID;
							}
							set
							{
								mint_ListingSubCategory_SubCategoryID = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_SubCategoryID"));
							}
						}
						
						/// <summary>
						/// The subcategory's parent category id, which can differ from CategoryID
						/// or ListingCategory_CategoryID, since none of them are checked against
						/// each other.
						/// </summary>
						public int ListingSubCategory_CategoryID
						{
							get
							{
								return mint_ListingSubCategory_CategoryID;
							}
							set
							{
								mint_ListingSubCategory_CategoryID = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_CategoryID"));
							}
						}
						
						public string ListingSubCategory_SubCategory
						{
							get
							{
								return mstr_ListingSubCategory_SubCategory;
							}
							set
							{
								mstr_ListingSubCategory_SubCategory = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_SubCategory"));
							}
						}
						
						public string ListingSubCategory_Keywords
						{
							get
							{
								return mstr_ListingSubCategory_Keywords;
							}
							set
							{
								mstr_ListingSubCategory_Keywords = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_Keywords"));
							}
						}
						
						public string ListingSubCategory_Descr
						{
							get
							{
								return mstr_ListingSubCategory_Descr;
							}
							set
							{
								mstr_ListingSubCategory_Descr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_Descr"));
							}
						}
						
						public DateTime ListingSubCategory_DateCreated
						{
							get
							{
								return mdte_ListingSubCategory_DateCreated;
							}
							set
							{
								mdte_ListingSubCategory_DateCreated = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_DateCreated"));
							}
						}
						
						public DateTime ListingSubCategory_DateChanged
						{
							get
							{
								return mdte_ListingSubCategory_DateChanged;
							}
							set
							{
								mdte_ListingSubCategory_DateChanged = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_DateChanged"));
							}
						}
						
						/// <summary>
						/// Reads and writes the string field mdte_ListingSubCategory_ChangedBy and
						/// announces it under "ListingSubCategory_ChangedBy".
						/// </summary>
						public string ListingSubCategory_ChangedBy
						{
							get
							{
								return mdte_ListingSubCategory_ChangedBy;
							}
							set
							{
								mdte_ListingSubCategory_ChangedBy = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_ChangedBy"));
							}
						}
						
						public string ListingSubCategory_RedirectToURL
						{
							get
							{
								return mstr_ListingSubCategory_RedirectToURL;
							}
							set
							{
								mstr_ListingSubCategory_RedirectToURL = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_RedirectToURL"));
							}
						}
						
						public bool ListingSubCategory_Expires
						{
							get
							{
								return mbol_ListingSubCategory_Expires;
							}
							set
							{
								mbol_ListingSubCategory_Expires = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_Expires"));
							}
						}
						
						public DateTime ListingSubCategory_DateExpires
						{
							get
							{
								return mdte_ListingSubCategory_DateExpires;
							}
							set
							{
								mdte_ListingSubCategory_DateExpires = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_DateExpires"));
							}
						}
						
						/// <summary>
						/// First of the four NAICS strings; category and subcategory values are
						/// stored independently.
						/// </summary>
						public string Category_NAICS_NAICS
						{
							get
							{
								return mstr_Category_NAICS_NAICS;
							}
							set
							{
								mstr_Category_NAICS_NAICS = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Category_NAICS_NAICS"));
							}
						}
						
						public string Category_NAICS_NAICSDescr
						{
							get
							{
								return mstr_Category_NAICS_NAICSDescr;
							}
							set
							{
								mstr_Category_NAICS_NAICSDescr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Category_NAICS_NAICSDescr"));
							}
						}
						
						public string SubCategory_NAICS_NAICS
						{
							get
							{
								return mstr_SubCategory_NAICS_NAICS;
							}
							set
							{
								mstr_SubCategory_NAICS_NAICS = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SubCategory_NAICS_NAICS"));
							}
						}
						
						public string SubCategory_NAICS_NAICSDescr
						{
							get
							{
								return mstr_SubCategory_NAICS_NAICSDescr;
							}
							set
							{
								mstr_SubCategory_NAICS_NAICSDescr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SubCategory_NAICS_NAICSDescr"));
							}
						}
						
						/// <summary>
						/// First of the ListingType_ group, which mirrors ListingTypeDetails_ and
						/// MobileAppListingType_ in shape but shares no values with them.
						/// </summary>
						public int ListingType_ListingTypeID
						{
							get
							{
								return mint_ListingType_ListingTypeID;
							}
							set
							{
								mint_ListingType_ListingTypeID = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_ListingTypeID"));
							}
						}
						
						public string ListingType_ListingType
						{
							get
							{
								return mstr_ListingType_ListingType;
							}
							set
							{
								mstr_ListingType_ListingType = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_ListingType"));
							}
						}
						
						public string ListingType_Descr
						{
							get
							{
								return mstr_ListingType_Descr;
							}
							set
							{
								mstr_ListingType_Descr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_Descr"));
							}
						}
						
						public DateTime ListingType_DateCreated
						{
							get
							{
								return mdte_ListingType_DateCreated;
							}
							set
							{
								mdte_ListingType_DateCreated = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_DateCreated"));
							}
						}
						
						public DateTime ListingType_DateChanged
						{
							get
							{
								return mdte_ListingType_DateChanged;
							}
							set
							{
								mdte_ListingType_DateChanged = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_DateChanged"));
							}
						}
						
						public string ListingType_ChangedBy
						{
							get
							{
								return mstr_ListingType_ChangedBy;
							}
							set
							{
								mstr_ListingType_ChangedBy = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_ChangedBy"));
							}
						}
						
						/// <summary>
						/// The listing-type CSS class strings are stored as given; nothing here
						/// checks that they name existing classes.
						/// </summary>
						public string ListingType_CssClass_Listing
						{
							get
							{
								return mstr_ListingType_CssClass_Listing;
							}
							set
							{
								mstr_ListingType_CssClass_Listing = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_CssClass_Listing"));
							}
						}
						
						public string ListingType_CssClass_Detail
						{
							get
							{
								return mstr_ListingType_CssClass_Detail;
							}
							set
							{
								mstr_ListingType_CssClass_Detail = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingType_CssClass_Detail"));
							}
						}
						
						/// <summary>
						/// Separate from DetailsListingTypeID; assigning one does not update the
						/// other.
						/// </summary>
						public int ListingTypeDetails_ListingTypeID
						{
							get
							{
								return mint_ListingTypeDetails_ListingTypeID;
							}
							set
							{
								mint_ListingTypeDetails_ListingTypeID = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_ListingTypeID"));
							}
						}
						
						public string ListingTypeDetails_ListingType
						{
							get
							{
								return mstr_ListingTypeDetails_ListingType;
							}
							set
							{
								mstr_ListingTypeDetails_ListingType = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_ListingType"));
							}
						}
						
						public string ListingTypeDetails_Descr
						{
							get
							{
								return mstr_ListingTypeDetails_Descr;
							}
							set
							{
								mstr_ListingTypeDetails_Descr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_Descr"));
							}
						}
						
						public DateTime ListingTypeDetails_DateCreated
						{
							get
							{
								return mdte_ListingTypeDetails_DateCreated;
							}
							set
							{
								mdte_ListingTypeDetails_DateCreated = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_DateCreated"));
							}
						}
						
						public DateTime ListingTypeDetails_DateChanged
						{
							get
							{
								return mdte_ListingTypeDetails_DateChanged;
							}
							set
							{
								mdte_ListingTypeDetails_DateChanged = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_DateChanged"));
							}
						}
						
						public string ListingTypeDetails_ChangedBy
						{
							get
							{
								return mstr_ListingTypeDetails_ChangedBy;
							}
							set
							{
								mstr_ListingTypeDetails_ChangedBy = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_ChangedBy"));
							}
						}
						
						public string ListingTypeDetails_CssClass_Listing
						{
							get
							{
								return mstr_ListingTypeDetails_CssClass_Listing;
							}
							set
							{
								mstr_ListingTypeDetails_CssClass_Listing = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_CssClass_Listing"));
							}
						}
						
						public string ListingTypeDetails_CssClass_Detail
						{
							get
							{
								return mstr_ListingTypeDetails_CssClass_Detail;
							}
							set
							{
								mstr_ListingTypeDetails_CssClass_Detail = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListingTypeDetails_CssClass_Detail"));
							}
						}
						
						/// <summary>
						/// Separate from MobileAppListingTypeID; the two match only if the caller
						/// assigns both.
						/// </summary>
						public int MobileAppListingType_ListingTypeID
						{
							get
							{
								return mint_MobileAppListingType_ListingTypeID;
							}
							set
							{
								mint_MobileAppListingType_ListingTypeID = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_ListingTypeID"));
							}
						}
						
						public string MobileAppListingType_ListingType
						{
							get
							{
								return mstr_MobileAppListingType_ListingType;
							}
							set
							{
								mstr_MobileAppListingType_ListingType = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_ListingType"));
							}
						}
						
						public string MobileAppListingType_Descr
						{
							get
							{
								return mstr_MobileAppListingType_Descr;
							}
							set
							{
								mstr_MobileAppListingType_Descr = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_Descr"));
							}
						}
						
						public DateTime MobileAppListingType_DateCreated
						{
							get
							{
								return mdte_MobileAppListingType_DateCreated;
							}
							set
							{
								mdte_MobileAppListingType_DateCreated = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_DateCreated"));
							}
						}
						
						public DateTime MobileAppListingType_DateChanged
						{
							get
							{
								return mdte_MobileAppListingType_DateChanged;
							}
							set
							{
								mdte_MobileAppListingType_DateChanged = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_DateChanged"));
							}
						}
						
						public string MobileAppListingType_ChangedBy
						{
							get
							{
								return mstr_MobileAppListingType_ChangedBy;
							}
							set
							{
								mstr_MobileAppListingType_ChangedBy = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_ChangedBy"));
							}
						}
						
						public string MobileAppListingType_CssClass_Listing
						{
							get
							{
								return mstr_MobileAppListingType_CssClass_Listing;
							}
							set
							{
								mstr_MobileAppListingType_CssClass_Listing = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_CssClass_Listing"));
							}
						}
						
						public string MobileAppListingType_CssClass_Detail
						{
							get
							{
								return mstr_MobileAppListingType_CssClass_Detail;
							}
							set
							{
								mstr_MobileAppListingType_CssClass_Detail = value;
								OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MobileAppListingType_CssClass_Detail"));
							}
						}
						
						/// <summary>
						/// Like the other two DirectoryLink properties, this setter stores the
						/// value without calling OnPropertyChanged, so listeners are not told about
						/// link changes.
						/// </summary>
						public string DirectoryLink_RootRelativeCategoryLink
						{
							get
							{
								return mstr_DirectoryLink_RootRelativeCategoryLink;
							}
							set
							{
								mstr_DirectoryLink_RootRelativeCategoryLink = value;
							}
						}
						
						public string DirectoryLink_RootRelativeSubCategoryLink
						{
							get
							{
								return mstr_DirectoryLink_RootRelativeSubCategoryLink;
							}
							set
							{
								mstr_DirectoryLink_RootRelativeSubCategoryLink = value;
							}
						}
						
						/// <summary>
						/// Stored as given; this class does not build the link from ListingID or
						/// any other value.
						/// </summary>
						public string DirectoryLink_RootRelativeListingDetailLink
						{
							get
							{
								return mstr_DirectoryLink_RootRelativeListingDetailLink;
							}
							set
							{
								mstr_DirectoryLink_RootRelativeListingDetailLink = value;
							}
						}
						
						/// <summary>
						/// Backed by mstr_FacebookURL, declared earlier among the listing fields,
						/// and notified on set like most properties.
						/// </summary>
						public string FacebookURL {
							get {
								return mstr_FacebookURL;
							}
							set {
								mstr_FacebookURL = value;
								// The global:: qualifier resolves System from the root namespace,
								// so a nested namespace or type named System cannot capture the
								// name. The type is the same PropertyChangedEventArgs used
								// elsewhere in the class.
								OnPropertyChanged(new global::System.ComponentModel.PropertyChangedEventArgs("FacebookURL"));
							}
						}
						/// <summary>
						/// Same pattern as FacebookURL, backed by mstr_TwitterURL, with no
						/// attribute.
						/// </summary>
						public string TwitterURL {
							get {
								return mstr_TwitterURL;
							}
							set {
								mstr_TwitterURL = value;
								OnPropertyChanged(new global::System.ComponentModel.PropertyChangedEventArgs("TwitterURL"));
							}
						}
						
						/// <summary>
						/// The getter returns the stored list itself, so callers that Add or Remove
						/// items change this object's list directly. Those edits raise no
						/// notification; only assigning a new list does.
						/// </summary>
						public List<WC_Coupon> Coupons {
							get {
								return mlst_Coupons;
							}
							set {
								// Any list reference, including null, replaces the current one.
								// After a null assignment the getter returns null rather than the
								// initial empty list.
								mlst_Coupons = value;
								OnPropertyChanged(new global::System.ComponentModel.PropertyChangedEventArgs("Coupons"));
							}
						}
						
						/// <summary>
						/// Behaves like Coupons: the live list is returned, and only replacing it
						/// raises a notification.
						/// </summary>
						public List<WC_AffPro> Affiliations {
							get {
								return mlst_Affiliations;
							}
							set {
								mlst_Affiliations = value;
								OnPropertyChanged(new global::System.ComponentModel.PropertyChangedEventArgs("Affiliations"));
							}
						}
						
						/// <summary>
						/// Returns the live list; replacing it through this setter raises no change
						/// notification, unlike Coupons and Affiliations.
						/// </summary>
						public List<WC_ProfileRelation> PrimaryRelations {
							get {
								return mlst_PrimaryRelations;
							}
							set {
								mlst_PrimaryRelations = value;
							}
						}
						
						/// <summary>
						/// Same as PrimaryRelations: the stored list is returned directly, and
						/// setting a new one is silent.
						/// </summary>
						public List<WC_SocialMedia> SocialMedia {
							get {
								return mlst_SocialMedia;
							}
							set {
								mlst_SocialMedia = value;
							}
						}
						#endregion
						#endregion
	}
#endregion
}
