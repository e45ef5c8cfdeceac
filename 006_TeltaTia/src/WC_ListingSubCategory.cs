/*
 * Serializable listing-subcategory record with eleven properties, each backed by a private field.
 * Every setter stores the value and then calls the inherited OnPropertyChanged with a
 * PropertyChangedEventArgs naming that property. Every property is marked WC_DataStructure(true).
 * The fields default to zero IDs, empty strings, false for Expires and the construction day's date
 * for the three DateTime values.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
	[Serializable()]
	public class WC_ListingSubCategory : WC_DataStructureBase
	{
		/// <summary>
		/// Assignment comes before notification so code reacting to OnPropertyChanged sees the
		/// stored value; the same value assigned twice notifies twice, since no comparison is made.
		/// </summary>
		[WC_DataStructure(true)]
		public int SubCategoryID
		{	//---Get Method
			get
			{
				return mint_SubCategoryID;
			}
			//---Set Method
			set
			{
				mint_SubCategoryID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryID"));
			}
		}

		/// <summary>
		/// Carries a CategoryID of the same name and type as WC_ListingCategory.CategoryID; the
		/// class stores it without checking that a matching category exists.
		/// </summary>
		[WC_DataStructure(true)]
		public int CategoryID
		{	//---Get Method
			get
			{
				return mint_CategoryID;
			}
			//---Set Method
			set
			{
				mint_CategoryID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryID"));
			}
		}


		[WC_DataStructure(true)]
		public string SubCategory
		{	//---Get Method
			get
			{
				return mstr_SubCategory;
			}
			//---Set Method
			set
			{
				mstr_SubCategory = value;
				// The name literal has to track the property name; a rename that misses this
				// string leaves the notification pointing at the old name.
				OnPropertyChanged(new PropertyChangedEventArgs("SubCategory"));
			}
		}

		[WC_DataStructure(true)]
		public string Keywords
		{	//---Get Method
			get
			{
				return mstr_Keywords;
			}
			//---Set Method
			set
			{
				mstr_Keywords = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Keywords"));
			}
		}

		[WC_DataStructure(true)]
		public string Descr
		{	//---Get Method
			get
			{
				return mstr_Descr;
			}
			//---Set Method
			set
			{
				mstr_Descr = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
			}
		}

		
		[WC_DataStructure(true)]
		public DateTime DateCreated
		{	//---Get Method
			get
			{
				return mdte_DateCreated;
			}
			//---Set Method
			set
			{
				mdte_DateCreated = value;
				OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
			}
		}
				
		[WC_DataStructure(true)]
		public DateTime DateChanged
		{	//---Get Method
			get
			{
				return mdte_DateChanged;
			}
			//---Set Method
			set
			{
				mdte_DateChanged = value;
				OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
			}
		}

		[WC_DataStructure(true)]
		public string ChangedBy
		{	//---Get Method
			get
			{
				return mstr_ChangedBy;
			}
			//---Set Method
			set
			{
				mstr_ChangedBy = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
			}
		}

		[WC_DataStructure(true)]
		public string RedirectToURL
		{	//---Get Method
			get
			{
				return mstr_RedirectToURL;
			}
			//---Set Method
			set
			{
				mstr_RedirectToURL = value;
				OnPropertyChanged(new PropertyChangedEventArgs("RedirectToURL"));
			}
		}
		
		/// <summary>
		/// Expires is not linked to DateExpires here; DateExpires still defaults to the
		/// construction date when Expires stays false.
		/// </summary>
		[WC_DataStructure(true)]
		public bool Expires
		{	//---Get Method
			get
			{
				return mbol_Expires;
			}
			//---Set Method
			set
			{
				mbol_Expires = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Expires"));
			}
		}
		
		[WC_DataStructure(true)]
		public DateTime DateExpires
		{	//---Get Method
			get
			{
				return mdte_DateExpires;
			}
			//---Set Method
			set
			{
				mdte_DateExpires = value;
				OnPropertyChanged(new PropertyChangedEventArgs("DateExpires"));
			}
		}
		
		#region Properties

        /// <summary>
        /// Both IDs start at 0 and the strings start as empty strings, so getters never return null
        /// unless null is assigned explicitly.
        /// </summary>
        int mint_SubCategoryID = 0;
        int mint_CategoryID = 0;
        string mstr_SubCategory = "";
        string mstr_Keywords = "";
        string mstr_Descr = "";
        /// <summary>
        /// Evaluated per instance, so each object's dates are midnight local time of the day it was
        /// built, e.g. today at 00:00 for one created this afternoon.
        /// </summary>
        DateTime mdte_DateCreated = System.DateTime.Today;
        DateTime mdte_DateChanged = System.DateTime.Today;
        string mstr_ChangedBy = "";
        string mstr_RedirectToURL = "";
        bool mbol_Expires = false;
        DateTime mdte_DateExpires = System.DateTime.Today;

		#endregion

	}

}
