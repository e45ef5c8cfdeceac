/*
 * Holds one message record for a profile: ids, a sent date, a subject, a delivery status and a
 * message id. Each setter stores the value and then reports the property name through
 * OnPropertyChanged, and each property is flagged WC_DataStructure(true).
 */
using System;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace TeltaTia {
	/// Entity class for a WC_CapWiz_ProfileMessage record.
	public class WC_CapWiz_ProfileMessage: WC_DataStructureBase {

		#region Private Members

		private int mint_ID = 0;
		private int mint_ProfileID = 0;
		/// <summary>
		/// Starts as midnight of the construction day rather than an empty value, because DateTime
		/// cannot be null.
		/// </summary>
		private DateTime mdte_date_sent = DateTime.Today;
		private String mstr_subject = "";
		private String mstr_delivery_status = "";
		/// <summary>
		/// Zero is the default until a value is assigned.
		/// </summary>
		private int mint_message_id = 0;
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
		public DateTime date_sent {
			get {
				return mdte_date_sent;
			}
			set {
				mdte_date_sent = value;
				OnPropertyChanged("date_sent");
			}
		}

		[WC_DataStructure(true)]
		public String subject {
			get {
				return mstr_subject;
			}
			set {
				mstr_subject = value;
				OnPropertyChanged("subject");
			}
		}

		[WC_DataStructure(true)]
		public String delivery_status {
			get {
				return mstr_delivery_status;
			}
			set {
				mstr_delivery_status = value;
				OnPropertyChanged("delivery_status");
			}
		}

		[WC_DataStructure(true)]
		public int message_id {
			get {
				return mint_message_id;
			}
			set {
				mint_message_id = value;
				OnPropertyChanged("message_id");
			}
		}
		#endregion Properties
	}
}
