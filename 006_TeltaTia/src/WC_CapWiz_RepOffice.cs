/*
 * Holds one office record: an officialId string with a street, room, city, state and zip address,
 * a phone and an office type, all as text, plus an integer ID. Every setter stores the value and
 * then calls OnPropertyChanged with the property name.
 */
using System;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace TeltaTia {
	/// Entity class for a WC_CapWiz_RepOffice record.
	public class WC_CapWiz_RepOffice: WC_DataStructureBase {

		#region Private Members

		private int mint_ID = 0;
		/// <summary>
		/// The link is kept as a string, as in WC_CapWiz_ProfileOfficial, and is separate from the
		/// integer ID.
		/// </summary>
		private String mstr_officialId = "";
		private String mstr_city = "";
		private String mstr_state = "";
		/// <summary>
		/// Zip and phone are stored as text with no format checks, so leading zeros, dashes and
		/// spaces are kept exactly as given.
		/// </summary>
		private String mstr_zip = "";
		private String mstr_phone = "";
		private String mstr_room = "";
		/// <summary>
		/// The street address is split over two lines, with room in its own field; a caller
		/// building a full address must join them itself.
		/// </summary>
		private String mstr_street1 = "";
		private String mstr_street2 = "";
		/// <summary>
		/// Defaults to the empty string; no set of allowed values is enforced here.
		/// </summary>
		private String mstr_officeType = "";
		#endregion Private Members
		#region Properties

		[WC_DataStructure(true)]
		public int ID {
			get {
				return mint_ID;
			}
			set {
				mint_ID = value;
				OnPropertyChanged("ID");
			}
		}

		[WC_DataStructure(true)]
		public String officialId {
			get {
				return mstr_officialId;
			}
			set {
				mstr_officialId = value;
				OnPropertyChanged("officialId");
			}
		}

		[WC_DataStructure(true)]
		public String city {
			get {
				return mstr_city;
			}
			set {
				mstr_city = value;
				OnPropertyChanged("city");
			}
		}

		[WC_DataStructure(true)]
		public String state {
			get {
				return mstr_state;
			}
			set {
				mstr_state = value;
				OnPropertyChanged("state");
			}
		}

		[WC_DataStructure(true)]
		public String zip {
			get {
				return mstr_zip;
			}
			set {
				mstr_zip = value;
				OnPropertyChanged("zip");
			}
		}

		[WC_DataStructure(true)]
		public String phone {
			get {
				return mstr_phone;
			}
			set {
				mstr_phone = value;
				OnPropertyChanged("phone");
			}
		}

		[WC_DataStructure(true)]
		public String room {
			get {
				return mstr_room;
			}
			set {
				mstr_room = value;
				OnPropertyChanged("room");
			}
		}

		[WC_DataStructure(true)]
		public String street1 {
			get {
				return mstr_street1;
			}
			set {
				mstr_street1 = value;
				OnPropertyChanged("street1");
			}
		}

		[WC_DataStructure(true)]
		public String street2 {
			get {
				return mstr_street2;
			}
			set {
				mstr_street2 = value;
				OnPropertyChanged("street2");
			}
		}

		[WC_DataStructure(true)]
		public String officeType {
			get {
				return mstr_officeType;
			}
			set {
				mstr_officeType = value;
				OnPropertyChanged("officeType");
			}
		}
		#endregion Properties
	}
}
