using System;
using System.ComponentModel;
namespace TeltaTia
{
	public class WC_AssociationInfo : WC_DataStructureBase {
		#region " Members "
		/// <summary>
		/// Names the items of association data using the same names as the properties; nothing in
		/// this class reads the enum.
		/// </summary>
		public enum AssociationInfoItem
		{
			AssociationID,
			OrgName,
			Address1,
			Address2,
			City,
			State,
			Zip,
			ZipExt,
			Mission,
			LogoPath,
			PayPalEmail,
			Email,
			Phone,
			County,
			Fax,
			TPNCode,
			Website,
			ReportLogoPath,
			Country,
			AreasServed,
			FacebookURL,
			TwitterURL,
			GMTOffSet,
			TimeZoneID
		}
		private int mint_AssociationID = 0;
		/// <summary>
		/// Each stored property carries WC_DataStructure(true), while the derived properties
		/// further down, such as FacebookUsername and IsUSCountry, do not.
		/// </summary>
		[WC_DataStructure(true)]
		public int AssociationID {
			get { return mint_AssociationID; }
			set {
				mint_AssociationID = value;
				// The property's own name is passed as a string literal, so renaming a property
				// means changing this literal too; every setter in the class follows this pattern.
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssociationID"));
			}
		}
		private string mstr_OrgName = "";
		[WC_DataStructure(true)]
		public string OrgName {
			get { return mstr_OrgName; }
			set {
				mstr_OrgName = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OrgName"));
			}
		}
		private string mstr_Address1 = "";
		[WC_DataStructure(true)]
		public string Address1 {
			get { return mstr_Address1; }
			set {
				mstr_Address1 = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Address1"));
			}
		}
		private string mstr_Address2 = "";
		[WC_DataStructure(true)]
		public string Address2 {
			get { return mstr_Address2; }
			set {
				mstr_Address2 = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Address2"));
			}
		}
		private string mstr_City = "";
		[WC_DataStructure(true)]
		public string City {
			get { return mstr_City; }
			set {
				mstr_City = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("City"));
			}
		}
		private string mstr_State = "";
		[WC_DataStructure(true)]
		public string State {
			get { return mstr_State; }
			set {
				mstr_State = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("State"));
			}
		}
		private string mstr_Zip = "";
		[WC_DataStructure(true)]
		public string Zip {
			get { return mstr_Zip; }
			set {
				mstr_Zip = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Zip"));
			}
		}
		private string mstr_ZipExt = "";
		[WC_DataStructure(true)]
		public string ZipExt {
			get { return mstr_ZipExt; }
			set {
				mstr_ZipExt = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ZipExt"));
			}
		}
		private string mstr_Mission = "";
		[WC_DataStructure(true)]
		public string Mission {
			get { return mstr_Mission; }
			set {
				mstr_Mission = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Mission"));
			}
		}
		private string mstr_LogoPath = "";
		[WC_DataStructure(true)]
		public string LogoPath {
			get { return mstr_LogoPath; }
			set {
				mstr_LogoPath = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LogoPath"));
			}
		}
		private string mstr_PayPalEmail = "";
		[WC_DataStructure(true)]
		public string PayPalEmail {
			get { return mstr_PayPalEmail; }
			set {
				mstr_PayPalEmail = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PayPalEmail"));
			}
		}
		private string mstr_Email = "";
		[WC_DataStructure(true)]
		public string Email {
			get { return mstr_Email; }
			set {
				mstr_Email = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Email"));
			}
		}
		private string mstr_Phone = "";
		[WC_DataStructure(true)]
		public string Phone {
			get { return mstr_Phone; }
			set {
				mstr_Phone = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Phone"));
			}
		}
		private string mstr_County = "";
		[WC_DataStructure(true)]
		public string County {
			get { return mstr_County; }
			set {
				mstr_County = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("County"));
			}
		}
		private string mstr_Fax = "";
		[WC_DataStructure(true)]
		public string Fax {
			get { return mstr_Fax; }
			set {
				mstr_Fax = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Fax"));
			}
		}
		private string mstr_TPNCode = "";
		[WC_DataStructure(true)]
		public string TPNCode {
			get { return mstr_TPNCode; }
			set {
				mstr_TPNCode = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TPNCode"));
			}
		}
		private string mstr_Website = "";
		[WC_DataStructure(true)]
		public string Website {
			get { return mstr_Website; }
			set {
				mstr_Website = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Website"));
			}
		}
		private string mstr_ReportLogoPath = "";
		[WC_DataStructure(true)]
		public string ReportLogoPath {
			get { return mstr_ReportLogoPath; }
			set {
				mstr_ReportLogoPath = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ReportLogoPath"));
			}
		}
		private string mstr_Country = "";
		[WC_DataStructure(true)]
		public string Country {
			get { return mstr_Country; }
			set {
				mstr_Country = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Country"));
			}
		}
		private string mstr_AreasServed = "";
		[WC_DataStructure(true)]
		public string AreasServed {
			get { return mstr_AreasServed; }
			set {
				mstr_AreasServed = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AreasServed"));
			}
		}
		private string mstr_FacebookURL = "";
		[WC_DataStructure(true)]
		public string FacebookURL {
			get { return mstr_FacebookURL; }
			set {
				//Ensure no bad URL check:
				if ((value != string.Empty)) {
					// The single & evaluates both StartsWith tests every time; the prefix is added
					// only when neither of them matches.
					if ((!value.ToLower().Trim().StartsWith("http://")) & (!value.ToLower().Trim().StartsWith("https://"))) {
						mstr_FacebookURL = "http://" + value;
					}
					else {
						mstr_FacebookURL = value;
					}
				}
				else {
					mstr_FacebookURL = value;
				}
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FacebookURL"));
			}
		}
		public string FacebookUsername {
			get {
				//Let's try to find the Username (after the last /)
				if (FacebookURL.Contains("/")) {
					return FacebookURL.Substring(FacebookURL.LastIndexOf("/") + 1);
				}
				else {
					return "";
				}
			}
		}
		private string mstr_TwitterURL = "";
		[WC_DataStructure(true)]
		public string TwitterURL {
			get { return mstr_TwitterURL; }
			set {
				//Ensure no bad URL check:
				if ((value != string.Empty)) {
					if ((!value.ToLower().Trim().StartsWith("http://")) & (!value.ToLower().Trim().StartsWith("https://"))) {
						mstr_TwitterURL = "http://" + value;
					}
					else {
						mstr_TwitterURL = value;
					}
				}
				else {
					mstr_TwitterURL = value;
				}
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TwitterURL"));
			}
		}
		#endregion
		#region " Helper Methods "
		public bool IsUSCountry {
			get {
				// Counts as US when Country, lowercased and trimmed, is empty, equals "us" or
				// "usa", or contains "united states". So a blank country counts as US, "USA "
				// matches after trimming and "United States of America" matches by containment,
				// while "U.S." does not.
				if ((string.IsNullOrEmpty(Country.ToLower().Trim()) | Country.ToLower().Trim() == "us" | Country.ToLower().Trim() == "usa" | Country.ToLower().Trim().Contains("united states"))) {
					return true;
				}
				else {
					return false;
				}
			}
		}
		/// <summary>
		/// US: State; Outside the US: Province
		/// </summary>
		public string StateOrProvinceLabelDisplay {
			get {
				// Relies on IsUSCountry, so an empty Country yields "State", and anything it does
				// not recognise, such as "Canada", yields "Province".
				if ((IsUSCountry)) {
					return "State";
				}
				else {
					return "Province";
				}
			}
		}
		/// <summary>
		/// US: Zip; Outside the US: Postal Code
		/// </summary>
		public string ZipOrPostalCodeLabelDisplay {
			get {
				// Uses the same test: "us" gives "Zip" and "Germany" gives "Postal Code".
				if ((IsUSCountry)) {
					return "Zip";
				}
				else {
					return "Postal Code";
				}
			}
		}
		#endregion
		#region " New Members "
		/// <summary>
		/// TimeZoneID is a bare integer; nothing in this class turns it into a time zone or relates
		/// it to the GMTOffSet enum item.
		/// </summary>
		private int mint_TimeZoneID = 0;
		[WC_DataStructure(true)]
		public int TimeZoneID {
			get { return mint_TimeZoneID; }
			set {
				mint_TimeZoneID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TimeZoneID"));
			}
		}
		#endregion
		public WC_AssociationInfo()
		{
		}
	}
}
