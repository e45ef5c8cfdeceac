/*
 * Holds one flat record that combines a listing category, a standard category name and one
 * subcategory, along with many active-listing counts at both the category and the subcategory
 * level. Each setter stores the value and then calls OnPropertyChanged with a new
 * System.ComponentModel PropertyChangedEventArgs carrying the property name, rather than the plain
 * string used by the CapWiz records. Both the category half and the subcategory half repeat the
 * same group of fields: id, name, description, keywords, created and changed dates, changed-by
 * text, redirect URL, an expiry flag and an expiry date. The category id appears twice, as
 * ListingCategory_CategoryID and ListingSubCategory_CategoryID, and nothing here keeps the two
 * equal.
 */
using System;
using System.ComponentModel;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace TeltaTia {
	/// Entity class for a WC_Category record.
	public class WC_Category: WC_DataStructureBase {

		#region Private Members

		/// <summary>
		/// Zero is the default, so an unassigned category id reads as 0.
		/// </summary>
		private int mint_ListingCategory_CategoryID = 0;
		private String mstr_ListingCategory_Category = "";
		private String mstr_ListingCategory_Descr = "";
		private String mstr_ListingCategory_Keywords = "";
		/// <summary>
		/// The SIC and NAICS industry codes are held as strings, which keeps any leading zeros and
		/// allows empty when no code is known.
		/// </summary>
		private String mstr_ListingCategory_SICCode = "";
		private String mstr_ListingCategory_NAICSCode = "";
		private String mstr_ListingCategory_OtherCode1 = "";
		private String mstr_ListingCategory_OtherCode2 = "";
		/// <summary>
		/// Created and changed dates both default to today's midnight, so a new record reports the
		/// same created and changed date until one of them is set.
		/// </summary>
		private DateTime mdte_ListingCategory_DateCreated = DateTime.Today;
		private DateTime mdte_ListingCategory_DateChanged = DateTime.Today;
		private String mstr_ListingCategory_ChangedBy = "";
		private String mstr_ListingCategory_RedirectToURL = "";
		/// <summary>
		/// A new record has Expires false but DateExpires already set to today. Because DateTime is
		/// never null, the date is always filled, and code deciding whether the category expires
		/// must check the flag as well.
		/// </summary>
		private bool mbol_ListingCategory_Expires = false;
		private DateTime mdte_ListingCategory_DateExpires = DateTime.Today;
		/// <summary>
		/// The counts are plain ints with no checks, so any value, including a negative one, is
		/// stored as given; nothing in this class recomputes them from listings.
		/// </summary>
		private int mint_CategoryActiveListingCount = 0;
		private int mint_ListingCategory_StandardCategoryID = 0;
		/// <summary>
		/// The standard category name sits beside ListingCategory_StandardCategoryID, but the two
		/// are independent fields.
		/// </summary>
		private String mstr_StandardCategory_StandardCategory = "";
		private int mint_CategoryActiveMemberListingCount = 0;
		/// <summary>
		/// The subcategory fields start here and mirror the category block, with their own id and a
		/// copy of the parent category id.
		/// </summary>
		private int mint_ListingSubCategory_SubCategoryID = 0;
		private int mint_ListingSubCategory_CategoryID = 0;
		private String mstr_ListingSubCategory_SubCategory = "";
		private String mstr_ListingSubCategory_Keywords = "";
		private String mstr_ListingSubCategory_Descr = "";
		private DateTime mdte_ListingSubCategory_DateCreated = DateTime.Today;
		private DateTime mdte_ListingSubCategory_DateChanged = DateTime.Today;
		private String mstr_ListingSubCategory_ChangedBy = "";
		private String mstr_ListingSubCategory_RedirectToURL = "";
		private bool mbol_ListingSubCategory_Expires = false;
		private DateTime mdte_ListingSubCategory_DateExpires = DateTime.Today;
		private int mint_SubCategoryActiveListingCount = 0;
		private int mint_SubCategoryActiveMemberListingCount = 0;
		/// <summary>
		/// Three numbered category/subcategory count pairs follow; the class treats 1, 2 and 3
		/// alike and gives them no further meaning.
		/// </summary>
		private int mint_CategoryActiveMemberListingEntityID1Count = 0;
		private int mint_SubCategoryActiveMemberListingEntityID1Count = 0;
		private int mint_CategoryActiveMemberListingEntityID2Count = 0;
		private int mint_SubCategoryActiveMemberListingEntityID2Count = 0;
		private int mint_CategoryActiveMemberListingEntityID3Count = 0;
		private int mint_SubCategoryActiveMemberListingEntityID3Count = 0;
		/// <summary>
		/// The web-listing counts come as four separate category and subcategory values, each
		/// defaulting to 0.
		/// </summary>
		private int mint_CategoryActiveWebListingCount = 0;
		private int mint_CategoryActiveMemberWebListingCount = 0;
		private int mint_SubCategoryActiveWebListingCount = 0;
		private int mint_SubCategoryActiveMemberWebListingCount = 0;
		#endregion Private Members
		#region Properties

		[WC_DataStructure(true)]
		public int ListingCategory_CategoryID {
			get {
				return mint_ListingCategory_CategoryID;
			}
			set {
				mint_ListingCategory_CategoryID = value;
				// A fresh PropertyChangedEventArgs is allocated on every assignment, even when the
				// value does not change.
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_CategoryID"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_Category {
			get {
				return mstr_ListingCategory_Category;
			}
			set {
				mstr_ListingCategory_Category = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_Category"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_Descr {
			get {
				return mstr_ListingCategory_Descr;
			}
			set {
				mstr_ListingCategory_Descr = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_Descr"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_Keywords {
			get {
				return mstr_ListingCategory_Keywords;
			}
			set {
				mstr_ListingCategory_Keywords = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_Keywords"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_SICCode {
			get {
				return mstr_ListingCategory_SICCode;
			}
			set {
				mstr_ListingCategory_SICCode = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_SICCode"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_NAICSCode {
			get {
				return mstr_ListingCategory_NAICSCode;
			}
			set {
				mstr_ListingCategory_NAICSCode = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_NAICSCode"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_OtherCode1 {
			get {
				return mstr_ListingCategory_OtherCode1;
			}
			set {
				mstr_ListingCategory_OtherCode1 = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_OtherCode1"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_OtherCode2 {
			get {
				return mstr_ListingCategory_OtherCode2;
			}
			set {
				mstr_ListingCategory_OtherCode2 = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_OtherCode2"));
			}
		}

		[WC_DataStructure(true)]
		public DateTime ListingCategory_DateCreated {
			get {
				return mdte_ListingCategory_DateCreated;
			}
			set {
				mdte_ListingCategory_DateCreated = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_DateCreated"));
			}
		}

		[WC_DataStructure(true)]
		public DateTime ListingCategory_DateChanged {
			get {
				return mdte_ListingCategory_DateChanged;
			}
			set {
				mdte_ListingCategory_DateChanged = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_DateChanged"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_ChangedBy {
			get {
				return mstr_ListingCategory_ChangedBy;
			}
			set {
				mstr_ListingCategory_ChangedBy = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_ChangedBy"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingCategory_RedirectToURL {
			get {
				return mstr_ListingCategory_RedirectToURL;
			}
			set {
				mstr_ListingCategory_RedirectToURL = value;
				// The URL is stored as given with no format check; an empty string is the default.
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_RedirectToURL"));
			}
		}

		[WC_DataStructure(true)]
		public bool ListingCategory_Expires {
			get {
				return mbol_ListingCategory_Expires;
			}
			set {
				mbol_ListingCategory_Expires = value;
				// Setting the flag does not touch ListingCategory_DateExpires, and setting the
				// date does not touch the flag, so callers update them separately.
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_Expires"));
			}
		}

		[WC_DataStructure(true)]
		public DateTime ListingCategory_DateExpires {
			get {
				return mdte_ListingCategory_DateExpires;
			}
			set {
				mdte_ListingCategory_DateExpires = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_DateExpires"));
			}
		}

		[WC_DataStructure(true)]
		public int CategoryActiveListingCount {
			get {
				return mint_CategoryActiveListingCount;
			}
			set {
				mint_CategoryActiveListingCount = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryActiveListingCount"));
			}
		}

		[WC_DataStructure(true)]
		public int ListingCategory_StandardCategoryID {
			get {
				return mint_ListingCategory_StandardCategoryID;
			}
			set {
				mint_ListingCategory_StandardCategoryID = value;
				// Assigning the standard category id does not look up or clear
				// StandardCategory_StandardCategory, so the id and the name can fall out of step.
				OnPropertyChanged(new PropertyChangedEventArgs("ListingCategory_StandardCategoryID"));
			}
		}

		[WC_DataStructure(true)]
		public String StandardCategory_StandardCategory {
			get {
				return mstr_StandardCategory_StandardCategory;
			}
			set {
				mstr_StandardCategory_StandardCategory = value;
				// The name string must match the property name exactly; a renamed property with an
				// unedited literal would notify under the stale name.
				OnPropertyChanged(new PropertyChangedEventArgs("StandardCategory_StandardCategory"));
			}
		}

		[WC_DataStructure(true)]
		public int CategoryActiveMemberListingCount {
			get {
				return mint_CategoryActiveMemberListingCount;
			}
			set {
				mint_CategoryActiveMemberListingCount = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryActiveMemberListingCount"));
			}
		}

		[WC_DataStructure(true)]
		public int ListingSubCategory_SubCategoryID {
			get {
				return mint_ListingSubCategory_SubCategoryID;
			}
			set {
				mint_ListingSubCategory_SubCategoryID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_SubCategoryID"));
			}
		}

		[WC_DataStructure(true)]
		public int ListingSubCategory_CategoryID {
			get {
				return mint_ListingSubCategory_CategoryID;
			}
			set {
				mint_ListingSubCategory_CategoryID = value;
				// No check compares this with ListingCategory_CategoryID, so a subcategory can be
				// assigned a different parent id than the category half holds.
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_CategoryID"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingSubCategory_SubCategory {
			get {
				return mstr_ListingSubCategory_SubCategory;
			}
			set {
				mstr_ListingSubCategory_SubCategory = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_SubCategory"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingSubCategory_Keywords {
			get {
				return mstr_ListingSubCategory_Keywords;
			}
			set {
				mstr_ListingSubCategory_Keywords = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_Keywords"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingSubCategory_Descr {
			get {
				return mstr_ListingSubCategory_Descr;
			}
			set {
				mstr_ListingSubCategory_Descr = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_Descr"));
			}
		}

		[WC_DataStructure(true)]
		public DateTime ListingSubCategory_DateCreated {
			get {
				return mdte_ListingSubCategory_DateCreated;
			}
			set {
				mdte_ListingSubCategory_DateCreated = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_DateCreated"));
			}
		}

		[WC_DataStructure(true)]
		public DateTime ListingSubCategory_DateChanged {
			get {
				return mdte_ListingSubCategory_DateChanged;
			}
			set {
				mdte_ListingSubCategory_DateChanged = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_DateChanged"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingSubCategory_ChangedBy {
			get {
				return mstr_ListingSubCategory_ChangedBy;
			}
			set {
				mstr_ListingSubCategory_ChangedBy = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_ChangedBy"));
			}
		}

		[WC_DataStructure(true)]
		public String ListingSubCategory_RedirectToURL {
			get {
				return mstr_ListingSubCategory_RedirectToURL;
			}
			set {
				mstr_ListingSubCategory_RedirectToURL = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_RedirectToURL"));
			}
		}

		[WC_DataStructure(true)]
		public bool ListingSubCategory_Expires {
			get {
				return mbol_ListingSubCategory_Expires;
			}
			set {
				mbol_ListingSubCategory_Expires = value;
				// The subcategory's expiry flag and date are set separately, just like the
				// category pair.
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_Expires"));
			}
		}

		[WC_DataStructure(true)]
		public DateTime ListingSubCategory_DateExpires {
			get {
				return mdte_ListingSubCategory_DateExpires;
			}
			set {
				mdte_ListingSubCategory_DateExpires = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ListingSubCategory_DateExpires"));
			}
		}

		[WC_DataStructure(true)]
		public int SubCategoryActiveListingCount {
			get {
				return mint_SubCategoryActiveListingCount;
			}
			set {
				mint_SubCategoryActiveListingCount = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryActiveListingCount"));
			}
		}

		[WC_DataStructure(true)]
		public int SubCategoryActiveMemberListingCount {
			get {
				return mint_SubCategoryActiveMemberListingCount;
			}
			set {
				mint_SubCategoryActiveMemberListingCount = value;
				// The member and non-member counts for a subcategory are separate values; neither
				// is derived from the other.
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryActiveMemberListingCount"));
			}
		}

		[WC_DataStructure(true)]
		public int CategoryActiveMemberListingEntityID1Count {
			get {
				return mint_CategoryActiveMemberListingEntityID1Count;
			}
			set {
				mint_CategoryActiveMemberListingEntityID1Count = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryActiveMemberListingEntityID1Count"));
			}
		}

		[WC_DataStructure(true)]
		public int SubCategoryActiveMemberListingEntityID1Count {
			get {
				return mint_SubCategoryActiveMemberListingEntityID1Count;
			}
			set {
				mint_SubCategoryActiveMemberListingEntityID1Count = value;
				// The subcategory counts for each numbered entity are stored apart from the
				// category counts, and no sum or relation between the levels is enforced.
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryActiveMemberListingEntityID1Count"));
			}
		}

		[WC_DataStructure(true)]
		public int CategoryActiveMemberListingEntityID2Count {
			get {
				return mint_CategoryActiveMemberListingEntityID2Count;
			}
			set {
				mint_CategoryActiveMemberListingEntityID2Count = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryActiveMemberListingEntityID2Count"));
			}
		}

		[WC_DataStructure(true)]
		public int SubCategoryActiveMemberListingEntityID2Count {
			get {
				return mint_SubCategoryActiveMemberListingEntityID2Count;
			}
			set {
				mint_SubCategoryActiveMemberListingEntityID2Count = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryActiveMemberListingEntityID2Count"));
			}
		}

		[WC_DataStructure(true)]
		public int CategoryActiveMemberListingEntityID3Count {
			get {
				return mint_CategoryActiveMemberListingEntityID3Count;
			}
			set {
				mint_CategoryActiveMemberListingEntityID3Count = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryActiveMemberListingEntityID3Count"));
			}
		}

		[WC_DataStructure(true)]
		public int SubCategoryActiveMemberListingEntityID3Count {
			get {
				return mint_SubCategoryActiveMemberListingEntityID3Count;
			}
			set {
				mint_SubCategoryActiveMemberListingEntityID3Count = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryActiveMemberListingEntityID3Count"));
			}
		}

		[WC_DataStructure(true)]
		public int CategoryActiveWebListingCount {
			get {
				return mint_CategoryActiveWebListingCount;
			}
			set {
				mint_CategoryActiveWebListingCount = value;
				// The web counts get the same unchecked store and notification as the other
				// counts.
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryActiveWebListingCount"));
			}
		}

		[WC_DataStructure(true)]
		public int CategoryActiveMemberWebListingCount {
			get {
				return mint_CategoryActiveMemberWebListingCount;
			}
			set {
				mint_CategoryActiveMemberWebListingCount = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryActiveMemberWebListingCount"));
			}
		}

		[WC_DataStructure(true)]
		public int SubCategoryActiveWebListingCount {
			get {
				return mint_SubCategoryActiveWebListingCount;
			}
			set {
				mint_SubCategoryActiveWebListingCount = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryActiveWebListingCount"));
			}
		}

		[WC_DataStructure(true)]
		public int SubCategoryActiveMemberWebListingCount {
			get {
				return mint_SubCategoryActiveMemberWebListingCount;
			}
			set {
				mint_SubCategoryActiveMemberWebListingCount = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryActiveMemberWebListingCount"));
			}
		}
		#endregion Properties
	}
}
