/*
 * Records one client machine's update state for a user: the machine and account names, the current
 * and new version strings, a count of days, and what the user chose when offered an update. Every
 * property is tagged WC_DataStructure(true). Every setter stores the value and then passes the
 * property name to the inherited OnPropertyChanged.
 */
using System;
using System.ComponentModel;


namespace TeltaTia
{
	public class WC_UserData : WC_DataStructureBase
	{
		#region Attributes

		/// <summary>
		/// Stays 0 until assigned.
		/// </summary>
		private int mint_UserDataID = 0;      
		[WC_DataStructure(true)]
		public int UserDataID
		{
			get
			{
				return mint_UserDataID;
			}
			set
			{
				mint_UserDataID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("UserDataID"));
			}
		}

		private string mstr_ComputerName = "";      
			[WC_DataStructure(true)]
		public string ComputerName
		{
			get
			{
				return mstr_ComputerName;
			}
			set
			{
				mstr_ComputerName = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ComputerName"));
			}
		}

		private string mstr_ComputerUsername = "";
		[WC_DataStructure(true)]
		public string ComputerUsername
		{
			get
			{
				return mstr_ComputerUsername;
			}
			set
			{
				mstr_ComputerUsername = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ComputerUsername"));
			}
		}

		private DateTime mdte_DateCreated = DateTime.Today;      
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
				OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
			}
		}

		/// <summary>
		/// Both versions are opaque strings, and nothing here compares them. Callers decide from
		/// them whether an update is available.
		/// </summary>
		private string mstr_WCVersionCurrent = "";
			[WC_DataStructure(true)]
		public string WCVersionCurrent
		{
			get
			{
				return mstr_WCVersionCurrent;
			}
			set
			{
				mstr_WCVersionCurrent = value;
				OnPropertyChanged(new PropertyChangedEventArgs("WCVersionCurrent"));
			}
		}

		private string mstr_WCVersionNew = "";
			[WC_DataStructure(true)]
		public string WCVersionNew
		{
			get
			{
				return mstr_WCVersionNew;
			}
			set
			{
				mstr_WCVersionNew = value;
				OnPropertyChanged(new PropertyChangedEventArgs("WCVersionNew"));
			}
		}
		/// <summary>
		/// A plain int with no bounds. It defaults to 0, and nothing here stops it from going
		/// negative.
		/// </summary>
		private int mint_DaysUntilAbsoluteUpdate = 0;
		[WC_DataStructure(true)]
		public int DaysUntilAbsoluteUpdate
		{
			get
			{
				return mint_DaysUntilAbsoluteUpdate;
			}
			set
			{
				mint_DaysUntilAbsoluteUpdate = value;
				OnPropertyChanged(new PropertyChangedEventArgs("DaysUntilAbsoluteUpdate"));
			}
		}

		/// <summary>
		/// SelectedUpdateNow and SelectedUpdateLater are independent flags, and neither setter
		/// clears the other. Both can be true at once unless callers keep them exclusive.
		/// </summary>
		private bool mbol_SelectedUpdateNow = false;      
		[WC_DataStructure(true)]
		public bool SelectedUpdateNow
		{
			get
			{
				return mbol_SelectedUpdateNow;
			}
			set
			{
				mbol_SelectedUpdateNow = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SelectedUpdateNow"));
			}
		}

		private bool mbol_SelectedUpdateLater = false;      
		[WC_DataStructure(true)]
		public bool SelectedUpdateLater
		{
			get
			{
				return mbol_SelectedUpdateLater;
			}
			set
			{
				mbol_SelectedUpdateLater = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SelectedUpdateLater"));
			}
		}

		/// <summary>
		/// Defaults to false. Setting it only stores the flag and raises the notification.
		/// </summary>
		private bool mbol_ReceivedMustUpdateNotice = false;      
		[WC_DataStructure(true)]
		public bool ReceivedMustUpdateNotice
		{
			get
			{
				return mbol_ReceivedMustUpdateNotice;
			}
			set
			{
				mbol_ReceivedMustUpdateNotice = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ReceivedMustUpdateNotice"));
			}
		}
		#endregion
	}
}
