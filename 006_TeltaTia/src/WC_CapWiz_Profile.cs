/*
 * Holds one profile record as a flat set of values: three integer ids, a subscription status,
 * several federal and state district strings and a last-update date. Each public property reads
 * its private field directly. Each setter writes the field and then calls the inherited
 * OnPropertyChanged with the property's own name. There is no equality check, so assigning the
 * current value again still raises a notification. Every property carries WC_DataStructure(true).
 */
using System;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace TeltaTia {
	/// Entity class for a WC_CapWiz_Profile record.
	public class WC_CapWiz_Profile: WC_DataStructureBase {

		#region Private Members

		/// <summary>
		/// Integers start at 0 and strings at the empty string, so a new record returns no null
		/// from a string property until a caller assigns null.
		/// </summary>
		private int mint_ID = 0;
		private int mint_ProfileID = 0;
		private int mint_capwiz_id = 0;
		private String mstr_subscription_status = "";
		private String mstr_federal_district = "";
		private String mstr_state_district_upper = "";
		private String mstr_state_district_lower = "";
		private String mstr_state_district_lower2 = "";
		private String mstr_state_district_lower3 = "";
		/// <summary>
		/// DateTime.Today is read once per instance, when the object is built, and gives the local
		/// date with the time at midnight. An object built late one evening still shows that
		/// evening's date when it is read the next morning.
		/// </summary>
		private DateTime mdte_last_update = DateTime.Today;
		private String mstr_federal_district_upper = "";
		private String mstr_federal_district_upper2 = "";
		#endregion Private Members
		#region Properties

		[WC_DataStructure(true)]
		public int ID {
			get {
				return mint_ID;
			}
			set {
				mint_ID = value;
				// The notification is raised after the field is written, so a handler that reads
				// ID back sees the new value, not the old one.
				OnPropertyChanged("ID");
			}
		}

		[WC_DataStructure(true)]
		public int ProfileID {
			get {
				return mint_ProfileID;
			}
			set {
				mint_ProfileID = value;
				OnPropertyChanged("ProfileID");
			}
		}

		[WC_DataStructure(true)]
		public int capwiz_id {
			get {
				return mint_capwiz_id;
			}
			set {
				mint_capwiz_id = value;
				OnPropertyChanged("capwiz_id");
			}
		}

		[WC_DataStructure(true)]
		public String subscription_status {
			get {
				return mstr_subscription_status;
			}
			set {
				mstr_subscription_status = value;
				OnPropertyChanged("subscription_status");
			}
		}

		[WC_DataStructure(true)]
		public String federal_district {
			get {
				return mstr_federal_district;
			}
			set {
				mstr_federal_district = value;
				OnPropertyChanged("federal_district");
			}
		}

		[WC_DataStructure(true)]
		public String state_district_upper {
			get {
				return mstr_state_district_upper;
			}
			set {
				mstr_state_district_upper = value;
				OnPropertyChanged("state_district_upper");
			}
		}

		[WC_DataStructure(true)]
		public String state_district_lower {
			get {
				return mstr_state_district_lower;
			}
			set {
				mstr_state_district_lower = value;
				OnPropertyChanged("state_district_lower");
			}
		}

		[WC_DataStructure(true)]
		public String state_district_lower2 {
			get {
				return mstr_state_district_lower2;
			}
			set {
				mstr_state_district_lower2 = value;
				OnPropertyChanged("state_district_lower2");
			}
		}

		[WC_DataStructure(true)]
		public String state_district_lower3 {
			get {
				return mstr_state_district_lower3;
			}
			set {
				mstr_state_district_lower3 = value;
				OnPropertyChanged("state_district_lower3");
			}
		}

		[WC_DataStructure(true)]
		public DateTime last_update {
			get {
				return mdte_last_update;
			}
			set {
				// The given value is stored as is, so a time of day set here is kept, unlike the
				// midnight-only default.
				mdte_last_update = value;
				OnPropertyChanged("last_update");
			}
		}

		[WC_DataStructure(true)]
		public String federal_district_upper {
			get {
				return mstr_federal_district_upper;
			}
			set {
				mstr_federal_district_upper = value;
				OnPropertyChanged("federal_district_upper");
			}
		}

		[WC_DataStructure(true)]
		public String federal_district_upper2 {
			get {
				return mstr_federal_district_upper2;
			}
			set {
				mstr_federal_district_upper2 = value;
				OnPropertyChanged("federal_district_upper2");
			}
		}
		#endregion Properties
	}
}
