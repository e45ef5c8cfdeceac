/*
 * Holds lists of users, events and officials plus a moreData flag. The lists start empty rather
 * than null. Setters replace a whole list and notify for users, events and moreData but not for
 * officials, and adding items to a list raises nothing.
 */
using System.Collections.Generic;
namespace TeltaTia
{
	public class WC_CapWiz_JSON : WC_DataStructureBase {
		/// <summary>
		/// API Objects
		/// </summary>
		private List<WC_CapWiz_JSONUser> mobj_users = new List<WC_CapWiz_JSONUser>();
		private List<WC_CapWiz_JSONEvent> mobj_events = new List<WC_CapWiz_JSONEvent>();
		private List<WC_CapWiz_JSONOfficial> mobj_officials = new List<WC_CapWiz_JSONOfficial>();
		private bool mbol_moreData = false;

		public List<WC_CapWiz_JSONUser> users 
		{
			get { return mobj_users; }
            set { mobj_users = value; OnPropertyChanged("users"); }
		}

		public List<WC_CapWiz_JSONEvent> events
		{
			get { return mobj_events; }
            set { mobj_events = value; OnPropertyChanged("events"); }
		}
		public List<WC_CapWiz_JSONOfficial> officials
		{
			get { return mobj_officials; }
            set { mobj_officials = value;  }
		}

		public bool moreData
		{
			get { return mbol_moreData; }
			set { mbol_moreData = value; OnPropertyChanged("moreData"); }
		}
	}
}
