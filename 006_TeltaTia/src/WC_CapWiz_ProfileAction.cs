/*
 * Holds one action record linked to a profile: ids, an action date, recipient, alert and subject
 * text, intended and actual delivery methods, a delivery status, and alert and message ids. It
 * follows the same pattern as the other WC_DataStructureBase records here: fixed field defaults,
 * properties flagged WC_DataStructure(true), and setters that store the value before calling
 * OnPropertyChanged with the property name.
 */
using System;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace TeltaTia {
	/// Entity class for a WC_CapWiz_ProfileAction record.
	public class WC_CapWiz_ProfileAction: WC_DataStructureBase {

		#region Private Members

		private int mint_ID = 0;
		private int mint_ProfileID = 0;
		private int mint_capwiz_id = 0;
		/// <summary>
		/// Defaults to midnight of the day the instance was constructed, so a new action carries a
		/// date even before one is assigned.
		/// </summary>
		private DateTime mdte_action_date = DateTime.Today;
		private String mstr_recipient_full = "";
		private String mstr_alert = "";
		private String mstr_subject = "";
		/// <summary>
		/// The intended and actual delivery methods are separate fields and nothing here links
		/// them, so setting one leaves the other unchanged and the two can hold different text.
		/// </summary>
		private String mstr_intended_delivery_method = "";
		private String mstr_actual_delivery_method = "";
		private String mstr_delivery_status = "";
		/// <summary>
		/// Both ids default to 0, so code reading them cannot tell an unset id from one that was
		/// explicitly assigned 0.
		/// </summary>
		private int mint_alert_id = 0;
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
				// The string literal must stay identical to the property name; if the property is
				// renamed without editing the literal, notifications go out under the old name.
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
		public DateTime action_date {
			get {
				return mdte_action_date;
			}
			set {
				mdte_action_date = value;
				OnPropertyChanged("action_date");
			}
		}

		[WC_DataStructure(true)]
		public String recipient_full {
			get {
				return mstr_recipient_full;
			}
			set {
				mstr_recipient_full = value;
				OnPropertyChanged("recipient_full");
			}
		}

		[WC_DataStructure(true)]
		public String alert {
			get {
				return mstr_alert;
			}
			set {
				mstr_alert = value;
				OnPropertyChanged("alert");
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
		public String intended_delivery_method {
			get {
				return mstr_intended_delivery_method;
			}
			set {
				mstr_intended_delivery_method = value;
				OnPropertyChanged("intended_delivery_method");
			}
		}

		[WC_DataStructure(true)]
		public String actual_delivery_method {
			get {
				return mstr_actual_delivery_method;
			}
			set {
				mstr_actual_delivery_method = value;
				OnPropertyChanged("actual_delivery_method");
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
		public int alert_id {
			get {
				return mint_alert_id;
			}
			set {
				mint_alert_id = value;
				OnPropertyChanged("alert_id");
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
