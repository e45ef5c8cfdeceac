/*
 * Holds a category id, a subcategory id and a count as plain auto-style properties. Unlike the
 * sibling records, it has no base class and no attributes, and its setters only store values
 * without raising any change notification.
 */
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace TeltaTia {
	/// Entity class for a WC_CategorySubCategoryCombination record.
	public class WC_CategorySubCategoryCombination {

		#region Private Members

		private int mint_CategoryID = 0;
		private int mint_SubCategoryID = 0;
		/// <summary>
		/// The count defaults to 0 and is stored as given, with no check against negative numbers.
		/// </summary>
		private int mint_Count = 0;
		#endregion Private Members
		#region Properties

		public int CategoryID {
			get {
				return mint_CategoryID;
			}
			set {
				mint_CategoryID = value;
			}
		}

		public int SubCategoryID {
			get {
				return mint_SubCategoryID;
			}
			set {
				mint_SubCategoryID = value;
			}
		}

		public int Count {
			get {
				return mint_Count;
			}
			set {
				mint_Count = value;
			}
		}
		#endregion Properties
	}
}
