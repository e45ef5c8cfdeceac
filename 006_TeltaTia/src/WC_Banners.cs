/*
 * Describes one banner: its owning profile id, image and click-through URLs, alternate text,
 * keyword, display window, creation and change stamps, link target, name, type id and an integer
 * format. Each setter stores its field and raises a change notification named after the property.
 * Nothing in the class checks values or derives one property from another.
 */
using System;
namespace TeltaTia
{
	public class WC_Banners : WC_DataStructureBase {
		#region " Members "
		private int mint_BannerID = 0;
		[WC_DataStructure(true)]
		public int BannerID {
			get { return mint_BannerID; }
			set {
				mint_BannerID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BannerID"));
			}
		}
		private int mint_ProfileID = 0;
		[WC_DataStructure(true)]
		public int ProfileID {
			get { return mint_ProfileID; }
			set {
				mint_ProfileID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID"));
			}
		}
		/// <summary>
		/// The property is spelled ImageURl and its notification string uses the same spelling, so
		/// renaming it means changing both.
		/// </summary>
		private string mstr_ImageURl = "";
		[WC_DataStructure(true)]
		public string ImageURl {
			get { return mstr_ImageURl; }
			set {
				mstr_ImageURl = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ImageURl"));
			}
		}
		private string mstr_NavigateURL = "";
		[WC_DataStructure(true)]
		public string NavigateURL {
			get { return mstr_NavigateURL; }
			set {
				mstr_NavigateURL = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("NavigateURL"));
			}
		}
		private string mstr_AlternateText = "";
		[WC_DataStructure(true)]
		public string AlternateText {
			get { return mstr_AlternateText; }
			set {
				mstr_AlternateText = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AlternateText"));
			}
		}
		private string mstr_Keyword = "";
		[WC_DataStructure(true)]
		public string Keyword {
			get { return mstr_Keyword; }
			set {
				mstr_Keyword = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Keyword"));
			}
		}
		/// <summary>
		/// Both display dates default to DateTime.Today, so a new banner's window starts and ends
		/// at midnight of its construction date. Nothing here keeps the end at or after the start.
		/// </summary>
		private DateTime mdte_DisplayStartDate = DateTime.Today;
		[WC_DataStructure(true)]
		public DateTime DisplayStartDate {
			get { return mdte_DisplayStartDate; }
			set {
				mdte_DisplayStartDate = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DisplayStartDate"));
			}
		}
		private DateTime mdte_DisplayEndDate = DateTime.Today;
		[WC_DataStructure(true)]
		public DateTime DisplayEndDate {
			get { return mdte_DisplayEndDate; }
			set {
				mdte_DisplayEndDate = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DisplayEndDate"));
			}
		}
		/// <summary>
		/// DateCreated and DateChanged also start at today's midnight and are not refreshed when
		/// other properties change; callers must set them.
		/// </summary>
		private DateTime mdte_DateCreated = DateTime.Today;
		[WC_DataStructure(true)]
		public DateTime DateCreated {
			get { return mdte_DateCreated; }
			set {
				mdte_DateCreated = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
			}
		}
		private DateTime mdte_DateChanged = DateTime.Today;
		[WC_DataStructure(true)]
		public DateTime DateChanged {
			get { return mdte_DateChanged; }
			set {
				mdte_DateChanged = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
			}
		}
		/// <summary>
		/// ChangedBY holds text, whereas WC_Audit records its user as an integer UserNum.
		/// </summary>
		private string mstr_ChangedBY = "";
		[WC_DataStructure(true)]
		public string ChangedBY {
			get { return mstr_ChangedBY; }
			set {
				mstr_ChangedBY = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBY"));
			}
		}
		private string mstr_Target = "";
		[WC_DataStructure(true)]
		public string Target {
			get { return mstr_Target; }
			set {
				mstr_Target = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Target"));
			}
		}
		private string mstr_BannerName = "";
		[WC_DataStructure(true)]
		public string BannerName {
			get { return mstr_BannerName; }
			set {
				mstr_BannerName = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BannerName"));
			}
		}
		/// <summary>
		/// BannerTypeID uses the same key name as WC_BannerType.BannerTypeID; its default is zero.
		/// </summary>
		private int mint_BannerTypeID = 0;
		[WC_DataStructure(true)]
		public int BannerTypeID {
			get { return mint_BannerTypeID; }
			set {
				mint_BannerTypeID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BannerTypeID"));
			}
		}
		/// <summary>
		/// BannerFormat is a bare integer defaulting to zero, and no enum in this class names its
		/// values.
		/// </summary>
		private int mint_BannerFormat = 0;
		[WC_DataStructure(true)]
		public int BannerFormat {
			get { return mint_BannerFormat; }
			set {
				mint_BannerFormat = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BannerFormat"));
			}
		}
		#endregion
		public WC_Banners()
		{
		}
	}
}
