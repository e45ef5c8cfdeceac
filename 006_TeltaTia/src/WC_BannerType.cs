/*
 * Describes one banner type by integer id, short name and description text. Each setter stores its
 * value and raises a change notification under the property's name, and WC_Banners refers to a
 * type through a BannerTypeID of its own.
 */
namespace TeltaTia
{
	public class WC_BannerType : WC_DataStructureBase {
		#region " Members "
		private int mint_BannerTypeID = 0;
		[WC_DataStructure(true)]
		public int BannerTypeID {
			get { return mint_BannerTypeID; }
			set {
				mint_BannerTypeID = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BannerTypeID"));
			}
		}
		private string mstr_BannerType = "";
		[WC_DataStructure(true)]
		public string BannerType {
			get { return mstr_BannerType; }
			set {
				mstr_BannerType = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BannerType"));
			}
		}
		private string mstr_Descr = "";
		[WC_DataStructure(true)]
		public string Descr {
			get { return mstr_Descr; }
			set {
				mstr_Descr = value;
				OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
			}
		}
		#endregion
		public WC_BannerType()
		{
		}
	}
}
