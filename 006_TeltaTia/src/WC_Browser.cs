namespace TeltaTia
{
	/// <summary>
	/// Browser types and upgrade links. The links are mutable static fields, so a change made
	/// anywhere affects every user of the class.
	/// </summary>
	public class WC_Browser
	{
		/// <summary>
		/// States the Browser Types possible in the system
		/// </summary>
		public enum BrowserTypeEnum {
			IE,
			Firefox,
			Chrome,
			Safari,
			Opera,
			Mozilla
		}
		/// <summary>
		/// States the IE Upgrade/Download URL
		/// </summary>
		public static string InternetExplorerDownloadURL = "http://windows.microsoft.com/en-US/internet-explorer/download-ie";
		/// <summary>
		/// States the Firefox Upgrade/Download URL
		/// </summary>
		public static string FirefoxDownloadURL = "http://www.mozilla.org/en-US/firefox/new/";
		/// <summary>
		/// States the Chrome Upgrade/Download URL
		/// </summary>
		public static string ChromeDownloadURL = "https://www.google.com/intl/en/chrome/browser/";
		/// <summary>
		/// States the Safari Upgrade/Download URL
		/// </summary>
		public static string SafariDownloadURL = "";
		/// <summary>
		/// States the Opera Upgrade/Download URL
		/// </summary>
		public static string OperaDownloadURL = "http://www.opera.com/download/";
		/// <summary>
		/// Constructor
		/// </summary>
		public WC_Browser()
		{
		}
	}
}
