/*
 * Pairs an officialId string with a profile id under its own integer ID. The properties raise
 * OnPropertyChanged after each write.
 */
using System;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace TeltaTia {
	/// Entity class for a WC_CapWiz_ProfileOfficial record.
	public class WC_CapWiz_ProfileOfficial: WC_DataStructureBase {

		#region Private Members

		private int mint_ID = 0;
		private String mstr_officialId = "";
		private int mint_profileID = 0;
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
		public int ProfileID {
			get {
				return mint_profileID;
			}
			set {
				// The backing field is spelled mint_profileID with a lowercase p, while the
				// property and the name sent to OnPropertyChanged are both ProfileID.
				mint_profileID = value;
				OnPropertyChanged("ProfileID");
			}
		}
		#endregion Properties
	}
}
