/*
 * Holds the settings of one card payment gateway: an EntityID, a display Name, a GatewayTypeID,
 * and credential fields grouped by name prefix. All groups sit side by side in every instance.
 * Nothing here checks that the group matching GatewayTypeID is filled or that the other groups are
 * left empty. Most setters store the value and raise OnPropertyChanged with a
 * PropertyChangedEventArgs, but the two PayPoint setters only store it.
 */
using System.Linq;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// A new instance has CCGatewayID 0, which the key comment below treats as not yet saved. Every
    /// other field starts at 0, false or an empty string.
    /// </summary>
    public class WC_CCGateways : WC_DataStructureBase
    {
        /// <summary>
        /// Primary Key for this object.  If this is less than 1 (invalid key), then this is a new object, and will be added to the database on next attempted save.
        /// If this is greater than 0 (valid key), then this object was loaded from the database and does exist in database already, and
        /// will be updated on save attempt.
        /// </summary>
        [WC_DataStructure(true)]
        public int CCGatewayID { get { return mint_CCGatewayID; } set { mint_CCGatewayID = value; OnPropertyChanged(new PropertyChangedEventArgs("CCGatewayID")); } }
        /// <summary>
        /// Accepts any int, 0 included; the class does not check it against other records.
        /// </summary>
        [WC_DataStructure(true)]
        public int EntityID { get { return mint_EntityID; } set { mint_EntityID = value; OnPropertyChanged(new PropertyChangedEventArgs("EntityID")); } }
        [WC_DataStructure(true)]
        public string Name { get { return mstr_Name; } set { mstr_Name = value; OnPropertyChanged(new PropertyChangedEventArgs("Name")); } }
        /// <summary>
        /// Stored as a bare int with no check, so it can hold a value that matches none of the
        /// prefixed field groups.
        /// </summary>
        [WC_DataStructure(true)]
        public int GatewayTypeID { get { return mint_GatewayTypeID; } set { mint_GatewayTypeID = value; OnPropertyChanged(new PropertyChangedEventArgs("GatewayTypeID")); } }
        /// <summary>
        /// Like every string credential in this class, this value is stored exactly as given, with
        /// no trimming, length check or encoding.
        /// </summary>
        [WC_DataStructure(true)]
        public string AuthNet_APILogin { get { return mstr_AuthNet_APILogin; } set { mstr_AuthNet_APILogin = value; OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_APILogin")); } }
        [WC_DataStructure(true)]
        public string AuthNet_Password { get { return mstr_AuthNet_Password; } set { mstr_AuthNet_Password = value; OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_Password")); } }
        [WC_DataStructure(true)]
        public string AuthNet_APITranKey { get { return mstr_AuthNet_APITranKey; } set { mstr_AuthNet_APITranKey = value; OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_APITranKey")); } }
        [WC_DataStructure(true)]
        public string TPN_VendorCode { get { return mstr_TPN_VendorCode; } set { mstr_TPN_VendorCode = value; OnPropertyChanged(new PropertyChangedEventArgs("TPN_VendorCode")); } }
        [WC_DataStructure(true)]
        public string TPN_Password { get { return mstr_TPN_Password; } set { mstr_TPN_Password = value; OnPropertyChanged(new PropertyChangedEventArgs("TPN_Password")); } }
        [WC_DataStructure(true)]
        public string TPN_EncryptKey { get { return mstr_TPN_EncryptKey; } set { mstr_TPN_EncryptKey = value; OnPropertyChanged(new PropertyChangedEventArgs("TPN_EncryptKey")); } }
        [WC_DataStructure(true)]
        public string PayPal_Username { get { return mstr_PayPal_Username; } set { mstr_PayPal_Username = value; OnPropertyChanged(new PropertyChangedEventArgs("PayPal_Username")); } }
        [WC_DataStructure(true)]
        public string PayPal_IP { get { return mstr_PayPal_IP; } set { mstr_PayPal_IP = value; OnPropertyChanged(new PropertyChangedEventArgs("PayPal_IP")); } }
        /// <summary>
        /// AuthNet_ARB and AuthNet_eCheck are plain flags kept next to the strings. Turning one on
        /// does not require the AuthNet strings to be filled.
        /// </summary>
        [WC_DataStructure(true)]
        public bool AuthNet_ARB { get { return mbol_AuthNet_ARB; } set { mbol_AuthNet_ARB = value; OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_ARB")); } }
        [WC_DataStructure(true)]
        public bool AuthNet_eCheck { get { return mbol_AuthNet_eCheck; } set { mbol_AuthNet_eCheck = value; OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_eCheck")); } }
        [WC_DataStructure(true)]
        public string Beanstream_Username { get { return mstr_Beanstream_Username; } set { mstr_Beanstream_Username = value; OnPropertyChanged(new PropertyChangedEventArgs("Beanstream_Username")); } }
        [WC_DataStructure(true)]
        public string Beanstream_Password { get { return mstr_Beanstream_Password; } set { mstr_Beanstream_Password = value; OnPropertyChanged(new PropertyChangedEventArgs("Beanstream_Password")); } }
        /// <summary>
        /// The two merchant ids are separate ints, both 0 by default. Because they are numeric, an
        /// id with leading zeros cannot keep them.
        /// </summary>
        [WC_DataStructure(true)]
        public int Beanstream_CAMerchantID { get { return mint_Beanstream_CAMerchantID; } set { mint_Beanstream_CAMerchantID = value; OnPropertyChanged(new PropertyChangedEventArgs("Beanstream_CAMerchantID")); } }
        [WC_DataStructure(true)]
        public int Beanstream_USMerchantID { get { return mint_Beanstream_USMerchantID; } set { mint_Beanstream_USMerchantID = value; OnPropertyChanged(new PropertyChangedEventArgs("Beanstream_USMerchantID")); } }
        [WC_DataStructure(true)]
        public string Beanstream_ARBPasscode { get { return mstr_Beanstream_ARBPasscode; } set { mstr_Beanstream_ARBPasscode = value; OnPropertyChanged(new PropertyChangedEventArgs("Beanstream_ARBPasscode")); } }
        [WC_DataStructure(true)]
        public string Beanstream_ReportingPasscode { get { return mstr_Beanstream_ReportingPasscode; } set { mstr_Beanstream_ReportingPasscode = value; OnPropertyChanged(new PropertyChangedEventArgs("Beanstream_ReportingPasscode")); } }

        /// <summary>
        /// Unlike the properties above, the PayPoint setters store the value without calling
        /// OnPropertyChanged, so listeners on the change event are not told when either is
        /// assigned.
        /// </summary>
        [WC_DataStructure(true)]
        public string PayPoint_ApplicationID { get { return mstr_PayPoint_ApplicationID; } set { mstr_PayPoint_ApplicationID = value; } }
        [WC_DataStructure(true)]
        public string PayPoint_SecurityKey { get { return mstr_PayPoint_SecurityKey; } set { mstr_PayPoint_SecurityKey = value; } }

        #region Class Members
        /// <summary>
        /// These backing fields are written only through the property setters shown, and each
        /// starts at its default for every new instance.
        /// </summary>
        private int mint_CCGatewayID = 0;
        private int mint_EntityID = 0;
        private string mstr_Name = "";
        private int mint_GatewayTypeID = 0;
        private string mstr_AuthNet_APILogin = "";
        private string mstr_AuthNet_Password = "";
        private string mstr_AuthNet_APITranKey = "";
        private string mstr_TPN_VendorCode = "";
        private string mstr_TPN_Password = "";
        private string mstr_TPN_EncryptKey = "";
        private string mstr_PayPal_Username = "";
        private string mstr_PayPal_IP = "";
        private bool mbol_AuthNet_ARB = false;
        private bool mbol_AuthNet_eCheck = false;
        private string mstr_Beanstream_Username = "";
        private string mstr_Beanstream_Password = "";
        private int mint_Beanstream_CAMerchantID = 0;
        private int mint_Beanstream_USMerchantID = 0;
        private string mstr_Beanstream_ARBPasscode = "";
        private string mstr_Beanstream_ReportingPasscode = "";
        private string mstr_PayPoint_ApplicationID = "";
        private string mstr_PayPoint_SecurityKey = "";
        #endregion
    }
}
