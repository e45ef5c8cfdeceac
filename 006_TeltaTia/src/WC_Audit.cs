/*
 * Describes one audited action against a table row. It holds the table name, the key column's name
 * and integer value, the action, the date, a user number, free notes and an integer ProfileHTID.
 * Each setter stores its field and raises a change notification under the property's name.
 */
using System;
namespace TeltaTia
{
	public class WC_Audit : WC_DataStructureBase {
		#region " Members "
		/// <summary>
		/// Insert, Update and Delete are pinned to 1, 2 and 3, so casting them to int gives stable
		/// numbers. AuditAction below is a string, and nothing in this class converts between the
		/// two.
		/// </summary>
		public enum AuditActionTypeEnum
		{
			Insert = 1,
			Update = 2,
			Delete = 3
		}
		private int mint_AuditID = 0;
		[WC_DataStructure(true)]
		public int AuditID {
			get { return mint_AuditID; }
			set {
				mint_AuditID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AuditID"));
			}
		}
		private string mstr_TableName = "";
		[WC_DataStructure(true)]
		public string TableName {
			get { return mstr_TableName; }
			set {
				mstr_TableName = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TableName"));
			}
		}
		/// <summary>
		/// KeyValue is an int, so only integer keys fit here; KeyName holds the key column's name
		/// as text.
		/// </summary>
		private int mint_KeyValue = 0;
		[WC_DataStructure(true)]
		public int KeyValue {
			get { return mint_KeyValue; }
			set {
				mint_KeyValue = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("KeyValue"));
			}
		}
		private string mstr_KeyName = "";
		[WC_DataStructure(true)]
		public string KeyName {
			get { return mstr_KeyName; }
			set {
				mstr_KeyName = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("KeyName"));
			}
		}
		private string mstr_AuditAction = "";
		[WC_DataStructure(true)]
		public string AuditAction {
			get { return mstr_AuditAction; }
			set {
				mstr_AuditAction = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AuditAction"));
			}
		}
		/// <summary>
		/// DateTime.Today gives midnight of the construction date, so a new record has no time of
		/// day until AuditDate is assigned.
		/// </summary>
		private System.DateTime mdte_AuditDate = DateTime.Today;
		[WC_DataStructure(true)]
		public System.DateTime AuditDate {
			get { return mdte_AuditDate; }
			set {
				mdte_AuditDate = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AuditDate"));
			}
		}
		private int mint_UserNum = 0;
		[WC_DataStructure(true)]
		public int UserNum {
			get { return mint_UserNum; }
			set {
				mint_UserNum = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UserNum"));
			}
		}
		private string mstr_Notes = "";
		[WC_DataStructure(true)]
		public string Notes {
			get { return mstr_Notes; }
			set {
				mstr_Notes = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Notes"));
			}
		}
		private int mint_ProfileHTID = 0;
		[WC_DataStructure(true)]
		public int ProfileHTID {
			get { return mint_ProfileHTID; }
			set {
				mint_ProfileHTID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileHTID"));
			}
		}
		#endregion
		public WC_Audit()
		{
		}
	}
}
