/*
 * Serializable listing-category record whose fifteen properties each wrap a private field of the
 * same meaning. Every setter stores the value and then passes a PropertyChangedEventArgs carrying
 * the property's name to the inherited OnPropertyChanged. Every property carries
 * WC_DataStructure(true). The fields start with non-null defaults: zero for the IDs, empty strings
 * for the text, false for Expires and the creation day's date for the three DateTime values.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
	[Serializable()]
	public class WC_ListingCategory : WC_DataStructureBase
	{
		/// <summary>
		/// The setter assigns the field before notifying, so anything OnPropertyChanged triggers
		/// already reads the new value; there is no equality check, so assigning the current value
		/// notifies again.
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
				// The literal must match the property name exactly; if the property is renamed and
				// this string is not, the notification keeps naming the old property.
				OnPropertyChanged(new PropertyChangedEventArgs("CategoryID"));
			}
		}

		[WC_DataStructure(true)]
		public string Category
		{	//---Get Method
			get
			{
				return mstr_Category;
			}
			//---Set Method
			set
			{
				mstr_Category = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Category"));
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

		/// <summary>
		/// SICCode, NAICSCode, OtherCode1 and OtherCode2 are stored as free text with no format or
		/// length check.
		/// </summary>
		[WC_DataStructure(true)]
		public string SICCode
		{	//---Get Method
			get
			{
				return mstr_SICCode;
			}
			//---Set Method
			set
			{
				mstr_SICCode = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SICCode"));
			}
		}

		[WC_DataStructure(true)]
		public string NAICSCode
		{	//---Get Method
			get
			{
				return mstr_NAICSCode;
			}
			//---Set Method
			set
			{
				mstr_NAICSCode = value;
				OnPropertyChanged(new PropertyChangedEventArgs("NAICSCode"));
			}
		}

		[WC_DataStructure(true)]
		public string OtherCode1
		{	//---Get Method
			get
			{
				return mstr_OtherCode1;
			}
			//---Set Method
			set
			{
				mstr_OtherCode1 = value;
				OnPropertyChanged(new PropertyChangedEventArgs("OtherCode1"));
			}
		}

		[WC_DataStructure(true)]
		public string OtherCode2
		{	//---Get Method
			get
			{
				return mstr_OtherCode2;
			}
			//---Set Method
			set
			{
				mstr_OtherCode2 = value;
				OnPropertyChanged(new PropertyChangedEventArgs("OtherCode2"));
			}
		}
				
		/// <summary>
		/// Unless a caller sets it, this returns the local date on which the instance was
		/// constructed, at midnight, because the backing field's initializer reads DateTime.Today
		/// for each new object.
		/// </summary>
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
		/// Expires and DateExpires are independent fields; nothing here ties them, so DateExpires
		/// keeps its default of the creation date even when Expires is false.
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
		
		/// <summary>
		/// Like CategoryID, this defaults to 0 and is stored without any range or existence check.
		/// </summary>
		[WC_DataStructure(true)]
		public int StandardCategoryID
		{	//---Get Method
			get
			{
				return mint_StandardCategoryID;
			}
			//---Set Method
			set
			{
				mint_StandardCategoryID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("StandardCategoryID"));
			}
		}
		#region Properties

        /// <summary>
        /// Strings begin as empty rather than null, so getters return an empty string until set,
        /// though a setter will still accept and store null.
        /// </summary>
        int mint_CategoryID = 0;
        string mstr_Category = "";
        string mstr_Descr = "";
        string mstr_Keywords = "";
        string mstr_SICCode = "";
        string mstr_NAICSCode = "";
        string mstr_OtherCode1 = "";
        string mstr_OtherCode2 = "";
        /// <summary>
        /// DateTime.Today runs once per construction, so an object created at 15:40 holds that same
        /// day at 00:00 local time in all three date fields.
        /// </summary>
        DateTime mdte_DateCreated = System.DateTime.Today;
        DateTime mdte_DateChanged = System.DateTime.Today;
        string mstr_ChangedBy = "";
        string mstr_RedirectToURL = "";
        bool mbol_Expires = false;
        DateTime mdte_DateExpires = System.DateTime.Today;
        int mint_StandardCategoryID = 0;

		#endregion

	}

}
