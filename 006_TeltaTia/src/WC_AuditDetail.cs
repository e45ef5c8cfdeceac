/*
 * Records one field's change within an audit: the field name and its old and new values as text.
 * It is tied by AuditID to the WC_Audit that carries the same key name, and each setter notifies
 * under its property's name.
 */
namespace TeltaTia
{
	public class WC_AuditDetail : WC_DataStructureBase {
		#region " Members "
		private int mint_AuditDetailID = 0;
		[WC_DataStructure(true)]
		public int AuditDetailID {
			get { return mint_AuditDetailID; }
			set {
				mint_AuditDetailID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AuditDetailID"));
			}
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
		private string mstr_FieldName = "";
		[WC_DataStructure(true)]
		public string FieldName {
			get { return mstr_FieldName; }
			set {
				mstr_FieldName = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FieldName"));
			}
		}
		/// <summary>
		/// Both values are strings, so numbers and dates have to be turned into text before they
		/// are stored; both default to empty rather than null.
		/// </summary>
		private string mstr_OldValue = "";
		[WC_DataStructure(true)]
		public string OldValue {
			get { return mstr_OldValue; }
			set {
				mstr_OldValue = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OldValue"));
			}
		}
		private string mstr_NewValue = "";
		[WC_DataStructure(true)]
		public string NewValue {
			get { return mstr_NewValue; }
			set {
				mstr_NewValue = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("NewValue"));
			}
		}
		#endregion
		public WC_AuditDetail()
		{
		}
	}
}
