/*
 * Holds one cached URL record: a URL string, the kind of target it points to, the numeric id of
 * that target object and a profile id, plus a creation time and a redirect target string. It has
 * no base class, so its setters only store values and raise no change notifications. Every
 * property carries WC_DataStructure(true).
 */
using System;

namespace TeltaTia
{
	public class WC_SystemURLCacheItem
	{
		/// <summary>
		/// Each member has an explicit number, so stored values keep their meaning if members are
		/// reordered. A new instance starts at Undefined (0).
		/// </summary>
		public enum SystemURLTypeEnum
		{         
			Undefined = 0,         
			ListingName = 1,         
			ListingCategoryName = 2,         
		  ListingCategorySubcategoryName = 3,         
			ResultsCategory = 4,         
			ResultsCategorySubcategory = 5,
		  EventsDetail = 6,
		  EventsRegistration = 7,
			Redirect = 8,
		  EventsRegistrationSummary = 9
		}

		private int mint_SystemURLCacheID = 0;
		[WC_DataStructure(true)]
		public int SystemURLCacheID
		{
			get
			{
				return mint_SystemURLCacheID;
			}
			set
			{
				mint_SystemURLCacheID = value;
			}
		}
		private SystemURLTypeEnum mobj_SystemURLType = SystemURLTypeEnum.Undefined;
		[WC_DataStructure(true)]
		public SystemURLTypeEnum SystemURLType
		{
			get
			{
				return mobj_SystemURLType;
			}
			set
			{
				mobj_SystemURLType = value;
			}
		}
		private int mint_ObjectID = 0;
		[WC_DataStructure(true)]
		public int ObjectID
		{
			get
			{
				return mint_ObjectID;
			}
			set
			{
				mint_ObjectID = value;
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
			}
		}
		/// <summary>
		/// DateTime.Now keeps the time of day, unlike the DateTime.Today defaults in the other
		/// classes: an item built at 14:30 records 14:30, not midnight.
		/// </summary>
		private DateTime mdte_DateCreated = DateTime.Now;
		[WC_DataStructure(true)]
		public DateTime DateCreated
		{
			get
			{
				return mdte_DateCreated;
			}
			set
			{
				mdte_DateCreated = value;
			}
		}
		private string mstr_RedirectURL = "";
		[WC_DataStructure(true)]
		public string RedirectURL
		{
			get
			{
				return mstr_RedirectURL;
			}
			set
			{
				mstr_RedirectURL = value;
			}
		}
	}
}
