/*
 * Holds one customer's settings as a flat set of settable properties and builds two database
 * connection strings from some of them. Each stored property pairs a private backing field with a
 * getter that returns it and a setter that saves the new value, then calls the inherited
 * OnPropertyChanged with a PropertyChangedEventArgs carrying that property's name. Each stored
 * property carries the WC_DataStructure attribute with the argument true. The two connection
 * string properties at the end have no field of their own. They read DatabaseServer or
 * SQLServerIP, InitialCatalog, Pass and UserName each time they are read, so those values must be
 * set before the strings are useful.
 */
using System;

namespace TeltaTia
{
    /// <summary>
    /// The class gets OnPropertyChanged from WC_DataStructureBase, and every setter here depends on
    /// it. The field initializers give a new instance a known starting state: ints and the double
    /// are 0, strings are empty, bools are false, and the two DateTime fields hold the date the
    /// instance was created.
    /// </summary>
    public class WC_AppManager_Customer : WC_DataStructureBase
    {
        /// <summary>
        /// The backing fields are private and only touched by their own property, so every change
        /// made through the public surface passes through a setter and raises a notification.
        /// </summary>
        private int mint_ID = 0;

        /// <summary>
        /// Each stored property below has this same attribute with true, and the two computed
        /// connection string properties do not. A new stored property should copy the whole pattern
        /// of attribute, backing field and notifying setter so it matches its neighbours.
        /// </summary>
        [WC_DataStructure(true)]
        public int ID
        {
            get
            {
                return mint_ID;
            }
            set
            {
                // The setter does not compare against the old value, so assigning the same ID
                // twice still calls OnPropertyChanged twice. The name is a string literal, so
                // renaming the property means changing the literal too, or listeners will get the
                // old name.
                mint_ID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ID"));
            }
        }
        /// <summary>
        /// CustomerID is a separate field from ID. Setting one never changes the other, and both
        /// start at 0.
        /// </summary>
        private int mint_CustomerID = 0;

        [WC_DataStructure(true)]
        public int CustomerID
        {
            get
            {
                return mint_CustomerID;
            }
            set
            {
                mint_CustomerID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CustomerID"));
            }
        }
        /// <summary>
        /// String fields start as the empty string, not null, so reading a property that was never
        /// set gives "". A setter still stores null if it is given null, because nothing here
        /// checks the value.
        /// </summary>
        private string mstr_CustomerName = "";

        [WC_DataStructure(true)]
        public string CustomerName
        {
            get
            {
                return mstr_CustomerName;
            }
            set
            {
                mstr_CustomerName = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CustomerName"));
            }
        }
        /// <summary>
        /// AssemblyURL and AssemblyURL_2 further down are independent fields, so setting one leaves
        /// the other untouched.
        /// </summary>
        private string mstr_AssemblyURL = "";

        [WC_DataStructure(true)]
        public string AssemblyURL
        {
            get
            {
                return mstr_AssemblyURL;
            }
            set
            {
                mstr_AssemblyURL = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssemblyURL"));
            }
        }
        /// <summary>
        /// DatabaseServer becomes the data source value in ConnectionString.
        /// ConnectionString_InternalNetwork does not use it.
        /// </summary>
        private string mstr_DatabaseServer = "";

        [WC_DataStructure(true)]
        public string DatabaseServer
        {
            get
            {
                return mstr_DatabaseServer;
            }
            set
            {
                mstr_DatabaseServer = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DatabaseServer"));
            }
        }
        /// <summary>
        /// UserLicenses is a plain int with no range check in this class, so zero or negative
        /// counts are stored as given.
        /// </summary>
        private int mint_UserLicenses = 0;

        [WC_DataStructure(true)]
        public int UserLicenses
        {
            get
            {
                return mint_UserLicenses;
            }
            set
            {
                mint_UserLicenses = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UserLicenses"));
            }
        }
        private string mstr_EmailServer = "";

        [WC_DataStructure(true)]
        public string EmailServer
        {
            get
            {
                return mstr_EmailServer;
            }
            set
            {
                mstr_EmailServer = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EmailServer"));
            }
        }
        private string mstr_MessengerServer = "";

        [WC_DataStructure(true)]
        public string MessengerServer
        {
            get
            {
                return mstr_MessengerServer;
            }
            set
            {
                mstr_MessengerServer = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MessengerServer"));
            }
        }
        /// <summary>
        /// MessengerPort is kept as a string, not a number, and nothing here parses it. Any text,
        /// including an empty string, is accepted and stored.
        /// </summary>
        private string mstr_MessengerPort = "";

        [WC_DataStructure(true)]
        public string MessengerPort
        {
            get
            {
                return mstr_MessengerPort;
            }
            set
            {
                mstr_MessengerPort = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MessengerPort"));
            }
        }
        /// <summary>
        /// InitialCatalog feeds the initial catalog value in both connection strings, so changing
        /// it changes what either property returns on its next read.
        /// </summary>
        private string mstr_InitialCatalog = "";

        [WC_DataStructure(true)]
        public string InitialCatalog
        {
            get
            {
                return mstr_InitialCatalog;
            }
            set
            {
                mstr_InitialCatalog = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("InitialCatalog"));
            }
        }
        private string mstr_WebRoot = "";

        [WC_DataStructure(true)]
        public string WebRoot
        {
            get
            {
                return mstr_WebRoot;
            }
            set
            {
                mstr_WebRoot = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebRoot"));
            }
        }
        private string mstr_WebServerDirectory = "";

        [WC_DataStructure(true)]
        public string WebServerDirectory
        {
            get
            {
                return mstr_WebServerDirectory;
            }
            set
            {
                mstr_WebServerDirectory = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebServerDirectory"));
            }
        }
        private string mstr_MapDriveWebRoot = "";

        [WC_DataStructure(true)]
        public string MapDriveWebRoot
        {
            get
            {
                return mstr_MapDriveWebRoot;
            }
            set
            {
                mstr_MapDriveWebRoot = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MapDriveWebRoot"));
            }
        }
        /// <summary>
        /// ConfigFileText is held as a single string and is neither parsed nor checked here. It
        /// starts empty.
        /// </summary>
        private string mstr_ConfigFileText = "";

        [WC_DataStructure(true)]
        public string ConfigFileText
        {
            get
            {
                return mstr_ConfigFileText;
            }
            set
            {
                mstr_ConfigFileText = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ConfigFileText"));
            }
        }
        /// <summary>
        /// UserName is placed last in both connection strings, as the user id value.
        /// </summary>
        private string mstr_UserName = "";

        [WC_DataStructure(true)]
        public string UserName
        {
            get
            {
                return mstr_UserName;
            }
            set
            {
                mstr_UserName = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UserName"));
            }
        }
        /// <summary>
        /// Pass becomes the password value in both connection strings. It is stored and returned
        /// exactly as assigned.
        /// </summary>
        private string mstr_Pass = "";

        [WC_DataStructure(true)]
        public string Pass
        {
            get
            {
                return mstr_Pass;
            }
            set
            {
                mstr_Pass = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Pass"));
            }
        }
        private string mstr_LicKey = "";

        [WC_DataStructure(true)]
        public string LicKey
        {
            get
            {
                return mstr_LicKey;
            }
            set
            {
                mstr_LicKey = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LicKey"));
            }
        }
        /// <summary>
        /// Inactive, like every bool flag here, starts false and is set only by its own setter. No
        /// other property reads it inside this class.
        /// </summary>
        private bool mbol_Inactive = false;

        [WC_DataStructure(true)]
        public bool Inactive
        {
            get
            {
                return mbol_Inactive;
            }
            set
            {
                mbol_Inactive = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Inactive"));
            }
        }
        /// <summary>
        /// From FullWC onward, the bool flags are independent of each other. This class enforces no
        /// combination among them, so any mix of true and false values can be stored.
        /// </summary>
        private bool mbol_FullWC = false;

        [WC_DataStructure(true)]
        public bool FullWC
        {
            get
            {
                return mbol_FullWC;
            }
            set
            {
                mbol_FullWC = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FullWC"));
            }
        }
        private bool mbol_Directory = false;

        [WC_DataStructure(true)]
        public bool Directory
        {
            get
            {
                return mbol_Directory;
            }
            set
            {
                mbol_Directory = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Directory"));
            }
        }
        private bool mbol_Calendar = false;

        [WC_DataStructure(true)]
        public bool Calendar
        {
            get
            {
                return mbol_Calendar;
            }
            set
            {
                mbol_Calendar = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Calendar"));
            }
        }
        private bool mbol_ENews = false;

        [WC_DataStructure(true)]
        public bool ENews
        {
            get
            {
                return mbol_ENews;
            }
            set
            {
                mbol_ENews = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ENews"));
            }
        }
        private bool mbol_Survey = false;

        [WC_DataStructure(true)]
        public bool Survey
        {
            get
            {
                return mbol_Survey;
            }
            set
            {
                mbol_Survey = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Survey"));
            }
        }
        private bool mbol_ReportWriter = false;

        [WC_DataStructure(true)]
        public bool ReportWriter
        {
            get
            {
                return mbol_ReportWriter;
            }
            set
            {
                mbol_ReportWriter = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ReportWriter"));
            }
        }
        private bool mbol_ProjectManagement = false;

        [WC_DataStructure(true)]
        public bool ProjectManagement
        {
            get
            {
                return mbol_ProjectManagement;
            }
            set
            {
                mbol_ProjectManagement = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProjectManagement"));
            }
        }
        private bool mbol_Committees = false;

        [WC_DataStructure(true)]
        public bool Committees
        {
            get
            {
                return mbol_Committees;
            }
            set
            {
                mbol_Committees = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Committees"));
            }
        }
        /// <summary>
        /// SQLServerIP takes the place of DatabaseServer as the data source in
        /// ConnectionString_InternalNetwork. The other three values are shared with
        /// ConnectionString.
        /// </summary>
        private string mstr_SQLServerIP = "";

        [WC_DataStructure(true)]
        public string SQLServerIP
        {
            get
            {
                return mstr_SQLServerIP;
            }
            set
            {
                mstr_SQLServerIP = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SQLServerIP"));
            }
        }
        /// <summary>
        /// AssemblyURL_2 has its own field and notification name, "AssemblyURL_2", separate from
        /// AssemblyURL.
        /// </summary>
        private string mstr_AssemblyURL_2 = "";

        [WC_DataStructure(true)]
        public string AssemblyURL_2
        {
            get
            {
                return mstr_AssemblyURL_2;
            }
            set
            {
                mstr_AssemblyURL_2 = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AssemblyURL_2"));
            }
        }
        /// <summary>
        /// The FTP settings come in two parallel groups: root, path, user name, password and SSL
        /// flag, then the same five with the suffix 2. Each field is independent, so updating one
        /// group never copies into the other.
        /// </summary>
        private string mstr_FTPRoot = "";

        [WC_DataStructure(true)]
        public string FTPRoot
        {
            get
            {
                return mstr_FTPRoot;
            }
            set
            {
                mstr_FTPRoot = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPRoot"));
            }
        }
        private string mstr_FTPPathFromRootToCALLANIXFolder = "";

        [WC_DataStructure(true)]
        public string FTPPathFromRootToCALLANIXFolder
        {
            get
            {
                return mstr_FTPPathFromRootToCALLANIXFolder;
            }
            set
            {
                mstr_FTPPathFromRootToCALLANIXFolder = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPPathFromRootToCALLANIXFolder"));
            }
        }
        private string mstr_FTPUsername = "";

        [WC_DataStructure(true)]
        public string FTPUsername
        {
            get
            {
                return mstr_FTPUsername;
            }
            set
            {
                mstr_FTPUsername = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPUsername"));
            }
        }
        /// <summary>
        /// FTPPassword, like the other password fields, is a plain string returned unchanged by its
        /// getter.
        /// </summary>
        private string mstr_FTPPassword = "";

        [WC_DataStructure(true)]
        public string FTPPassword
        {
            get
            {
                return mstr_FTPPassword;
            }
            set
            {
                mstr_FTPPassword = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPPassword"));
            }
        }
        /// <summary>
        /// FTPUseSSL defaults to false. Its counterpart FTPUseSSL2 is a separate flag with its own
        /// default.
        /// </summary>
        private bool mbol_FTPUseSSL = false;

        [WC_DataStructure(true)]
        public bool FTPUseSSL
        {
            get
            {
                return mbol_FTPUseSSL;
            }
            set
            {
                mbol_FTPUseSSL = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPUseSSL"));
            }
        }
        /// <summary>
        /// The group with suffix 2 starts here. Its fields mirror the first FTP group name for
        /// name, but they start empty and false of their own accord.
        /// </summary>
        private string mstr_FTPRoot2 = "";

        [WC_DataStructure(true)]
        public string FTPRoot2
        {
            get
            {
                return mstr_FTPRoot2;
            }
            set
            {
                mstr_FTPRoot2 = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPRoot2"));
            }
        }
        private string mstr_FTPPathFromRootToCALLANIXFolder2 = "";

        [WC_DataStructure(true)]
        public string FTPPathFromRootToCALLANIXFolder2
        {
            get
            {
                return mstr_FTPPathFromRootToCALLANIXFolder2;
            }
            set
            {
                mstr_FTPPathFromRootToCALLANIXFolder2 = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPPathFromRootToCALLANIXFolder2"));
            }
        }
        private string mstr_FTPUsername2 = "";

        [WC_DataStructure(true)]
        public string FTPUsername2
        {
            get
            {
                return mstr_FTPUsername2;
            }
            set
            {
                mstr_FTPUsername2 = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPUsername2"));
            }
        }
        private string mstr_FTPPassword2 = "";

        [WC_DataStructure(true)]
        public string FTPPassword2
        {
            get
            {
                return mstr_FTPPassword2;
            }
            set
            {
                mstr_FTPPassword2 = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPPassword2"));
            }
        }
        private bool mbol_FTPUseSSL2 = false;

        [WC_DataStructure(true)]
        public bool FTPUseSSL2
        {
            get
            {
                return mbol_FTPUseSSL2;
            }
            set
            {
                mbol_FTPUseSSL2 = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FTPUseSSL2"));
            }
        }
        /// <summary>
        /// SSL_HTTPS_URL and SSL_HTTP_URL are two independent strings. Nothing here derives one
        /// from the other or checks their format.
        /// </summary>
        private string mstr_SSL_HTTPS_URL = "";

        [WC_DataStructure(true)]
        public string SSL_HTTPS_URL
        {
            get
            {
                return mstr_SSL_HTTPS_URL;
            }
            set
            {
                mstr_SSL_HTTPS_URL = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SSL_HTTPS_URL"));
            }
        }
        private string mstr_SSL_HTTP_URL = "";

        [WC_DataStructure(true)]
        public string SSL_HTTP_URL
        {
            get
            {
                return mstr_SSL_HTTP_URL;
            }
            set
            {
                mstr_SSL_HTTP_URL = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SSL_HTTP_URL"));
            }
        }
        private bool mbol_EntityManagement = false;

        [WC_DataStructure(true)]
        public bool EntityManagement
        {
            get
            {
                return mbol_EntityManagement;
            }
            set
            {
                mbol_EntityManagement = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EntityManagement"));
            }
        }
        /// <summary>
        /// MaxEntitiesToManage is stored whatever the value of the EntityManagement flag above, and
        /// no limit or sign check is applied.
        /// </summary>
        private int mint_MaxEntitiesToManage = 0;

        [WC_DataStructure(true)]
        public int MaxEntitiesToManage
        {
            get
            {
                return mint_MaxEntitiesToManage;
            }
            set
            {
                mint_MaxEntitiesToManage = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MaxEntitiesToManage"));
            }
        }
        /// <summary>
        /// CMS and CMS2 further down are separate flags. Setting one does not affect the other.
        /// </summary>
        private bool mbol_CMS = false;

        [WC_DataStructure(true)]
        public bool CMS
        {
            get
            {
                return mbol_CMS;
            }
            set
            {
                mbol_CMS = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CMS"));
            }
        }
        private bool mbol_eCommerce = false;

        [WC_DataStructure(true)]
        public bool eCommerce
        {
            get
            {
                return mbol_eCommerce;
            }
            set
            {
                mbol_eCommerce = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("eCommerce"));
            }
        }
        /// <summary>
        /// ROSqlusername and ROSqlPassword are not used by either connection string below, which
        /// take UserName and Pass only.
        /// </summary>
        private string mstr_ROSqlusername = "";

        [WC_DataStructure(true)]
        public string ROSqlusername
        {
            get
            {
                return mstr_ROSqlusername;
            }
            set
            {
                mstr_ROSqlusername = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ROSqlusername"));
            }
        }
        private string mstr_ROSqlPassword = "";

        [WC_DataStructure(true)]
        public string ROSqlPassword
        {
            get
            {
                return mstr_ROSqlPassword;
            }
            set
            {
                mstr_ROSqlPassword = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ROSqlPassword"));
            }
        }
        /// <summary>
        /// WebServer1ID and WebServer2ID are plain ints that start at 0. Nothing here checks that
        /// they differ or point to anything.
        /// </summary>
        private int mint_WebServer1ID = 0;

        [WC_DataStructure(true)]
        public int WebServer1ID
        {
            get
            {
                return mint_WebServer1ID;
            }
            set
            {
                mint_WebServer1ID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebServer1ID"));
            }
        }
        private int mint_WebServer2ID = 0;

        [WC_DataStructure(true)]
        public int WebServer2ID
        {
            get
            {
                return mint_WebServer2ID;
            }
            set
            {
                mint_WebServer2ID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebServer2ID"));
            }
        }
        /// <summary>
        /// EmailServerUsername and EmailServerPassword sit beside EmailServer but are stored
        /// separately, and this class never combines them.
        /// </summary>
        private string mstr_EmailServerUsername = "";

        [WC_DataStructure(true)]
        public string EmailServerUsername
        {
            get
            {
                return mstr_EmailServerUsername;
            }
            set
            {
                mstr_EmailServerUsername = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EmailServerUsername"));
            }
        }
        private string mstr_EmailServerPassword = "";

        [WC_DataStructure(true)]
        public string EmailServerPassword
        {
            get
            {
                return mstr_EmailServerPassword;
            }
            set
            {
                mstr_EmailServerPassword = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EmailServerPassword"));
            }
        }
        /// <summary>
        /// WebRootLocalPath and LogFileLocalPath are kept as plain text. Nothing here checks that
        /// the paths exist or are well formed.
        /// </summary>
        private string mstr_WebRootLocalPath = "";

        [WC_DataStructure(true)]
        public string WebRootLocalPath
        {
            get
            {
                return mstr_WebRootLocalPath;
            }
            set
            {
                mstr_WebRootLocalPath = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebRootLocalPath"));
            }
        }
        private string mstr_LogFileLocalPath = "";

        [WC_DataStructure(true)]
        public string LogFileLocalPath
        {
            get
            {
                return mstr_LogFileLocalPath;
            }
            set
            {
                mstr_LogFileLocalPath = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LogFileLocalPath"));
            }
        }
        private bool mbol_CapWiz = false;

        [WC_DataStructure(true)]
        public bool CapWiz
        {
            get
            {
                return mbol_CapWiz;
            }
            set
            {
                mbol_CapWiz = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CapWiz"));
            }
        }
        /// <summary>
        /// ZipCodeLookUp and Zip4LookUp are two separate flags with no link enforced between them
        /// here.
        /// </summary>
        private bool mbol_ZipCodeLookUp = false;

        [WC_DataStructure(true)]
        public bool ZipCodeLookUp
        {
            get
            {
                return mbol_ZipCodeLookUp;
            }
            set
            {
                mbol_ZipCodeLookUp = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ZipCodeLookUp"));
            }
        }
        private bool mbol_Zip4LookUp = false;

        [WC_DataStructure(true)]
        public bool Zip4LookUp
        {
            get
            {
                return mbol_Zip4LookUp;
            }
            set
            {
                mbol_Zip4LookUp = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Zip4LookUp"));
            }
        }
        private bool mbol_WC_StandardVersion = false;

        [WC_DataStructure(true)]
        public bool WC_StandardVersion
        {
            get
            {
                return mbol_WC_StandardVersion;
            }
            set
            {
                mbol_WC_StandardVersion = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WC_StandardVersion"));
            }
        }
        /// <summary>
        /// WC_Corp_ProfileID is an int that starts at 0, like the other ID fields.
        /// </summary>
        private int mint_WC_Corp_ProfileID = 0;

        [WC_DataStructure(true)]
        public int WC_Corp_ProfileID
        {
            get
            {
                return mint_WC_Corp_ProfileID;
            }
            set
            {
                mint_WC_Corp_ProfileID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WC_Corp_ProfileID"));
            }
        }
        private bool mbol_Internal = false;

        [WC_DataStructure(true)]
        public bool Internal
        {
            get
            {
                return mbol_Internal;
            }
            set
            {
                mbol_Internal = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Internal"));
            }
        }
        private bool mbol_WebsiteRootIsCALLANIXFolder = false;

        [WC_DataStructure(true)]
        public bool WebsiteRootIsCALLANIXFolder
        {
            get
            {
                return mbol_WebsiteRootIsCALLANIXFolder;
            }
            set
            {
                mbol_WebsiteRootIsCALLANIXFolder = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WebsiteRootIsCALLANIXFolder"));
            }
        }
        private bool mbol_Blog = false;

        [WC_DataStructure(true)]
        public bool Blog
        {
            get
            {
                return mbol_Blog;
            }
            set
            {
                mbol_Blog = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Blog"));
            }
        }
        private bool mbol_SocialNetwork = false;

        [WC_DataStructure(true)]
        public bool SocialNetwork
        {
            get
            {
                return mbol_SocialNetwork;
            }
            set
            {
                mbol_SocialNetwork = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SocialNetwork"));
            }
        }
        /// <summary>
        /// StorageSpace is the only double in the class. It starts at 0, and no unit or bound is
        /// applied here.
        /// </summary>
        private double mdbl_StorageSpace = 0;

        [WC_DataStructure(true)]
        public double StorageSpace
        {
            get
            {
                return mdbl_StorageSpace;
            }
            set
            {
                mdbl_StorageSpace = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("StorageSpace"));
            }
        }
        private bool mbol_URLManagement = false;

        [WC_DataStructure(true)]
        public bool URLManagement
        {
            get
            {
                return mbol_URLManagement;
            }
            set
            {
                mbol_URLManagement = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("URLManagement"));
            }
        }
        private bool mbol_SEODirectory = false;

        [WC_DataStructure(true)]
        public bool SEODirectory
        {
            get
            {
                return mbol_SEODirectory;
            }
            set
            {
                mbol_SEODirectory = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SEODirectory"));
            }
        }
        private bool mbol_CMS2 = false;

        [WC_DataStructure(true)]
        public bool CMS2
        {
            get
            {
                return mbol_CMS2;
            }
            set
            {
                mbol_CMS2 = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CMS2"));
            }
        }
        /// <summary>
        /// UsesBeta and BetaVersion are stored independently, so a version string can be set while
        /// the flag stays false, and the reverse.
        /// </summary>
        private bool mbol_UsesBeta = false;

        [WC_DataStructure(true)]
        public bool UsesBeta
        {
            get
            {
                return mbol_UsesBeta;
            }
            set
            {
                mbol_UsesBeta = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UsesBeta"));
            }
        }
        private string mstr_BetaVersion = "";

        [WC_DataStructure(true)]
        public string BetaVersion
        {
            get
            {
                return mstr_BetaVersion;
            }
            set
            {
                mstr_BetaVersion = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BetaVersion"));
            }
        }
        private bool mbol_LegacyDirectory = false;

        [WC_DataStructure(true)]
        public bool LegacyDirectory
        {
            get
            {
                return mbol_LegacyDirectory;
            }
            set
            {
                mbol_LegacyDirectory = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LegacyDirectory"));
            }
        }
        private bool mbol_ToolboxFramework = false;

        [WC_DataStructure(true)]
        public bool ToolboxFramework
        {
            get
            {
                return mbol_ToolboxFramework;
            }
            set
            {
                mbol_ToolboxFramework = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ToolboxFramework"));
            }
        }
        /// <summary>
        /// Purgedata is an int, not a bool, so it can hold values other than 0 and 1. It starts at
        /// 0.
        /// </summary>
        private int mint_Purgedata = 0;

        [WC_DataStructure(true)]
        public int Purgedata
        {
            get
            {
                return mint_Purgedata;
            }
            set
            {
                mint_Purgedata = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Purgedata"));
            }
        }
        /// <summary>
        /// DateTime.Today is evaluated once, when each instance is constructed, and gives that
        /// day's local date at midnight. An instance created on one day and never assigned keeps
        /// reporting that day's date afterwards.
        /// </summary>
        private DateTime mdte_Purgedate = DateTime.Today;

        [WC_DataStructure(true)]
        public DateTime Purgedate
        {
            get
            {
                return mdte_Purgedate;
            }
            set
            {
                mdte_Purgedate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Purgedate"));
            }
        }
        /// <summary>
        /// BetaCode and AlphaCode are separate strings that start empty.
        /// </summary>
        private string mstr_BetaCode = "";

        [WC_DataStructure(true)]
        public string BetaCode
        {
            get
            {
                return mstr_BetaCode;
            }
            set
            {
                mstr_BetaCode = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BetaCode"));
            }
        }
        private string mstr_AlphaCode = "";

        [WC_DataStructure(true)]
        public string AlphaCode
        {
            get
            {
                return mstr_AlphaCode;
            }
            set
            {
                mstr_AlphaCode = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AlphaCode"));
            }
        }
        /// <summary>
        /// WCUpdateDate starts at the construction date, the same way Purgedate does, until a
        /// caller assigns it.
        /// </summary>
        private DateTime mdte_WCUpdateDate = DateTime.Today;

        [WC_DataStructure(true)]
        public DateTime WCUpdateDate
        {
            get
            {
                return mdte_WCUpdateDate;
            }
            set
            {
                mdte_WCUpdateDate = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WCUpdateDate"));
            }
        }
        private bool mbol_WCUpdateOverride = false;

        [WC_DataStructure(true)]
        public bool WCUpdateOverride
        {
            get
            {
                return mbol_WCUpdateOverride;
            }
            set
            {
                // Setting WCUpdateOverride raises a notification named "WCUpdateOverride". The
                // class does not relate it to WCUpdateDate.
                mbol_WCUpdateOverride = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("WCUpdateOverride"));
            }
        }
        /// <summary>
        /// The Customer table's Live column: the customer's site is in production use.
        /// </summary>
        private bool mbol_Live = false;

        [WC_DataStructure(true)]
        public bool Live
        {
            get
            {
                return mbol_Live;
            }
            set
            {
                // Live follows the same pattern as the others. A repeated assignment still raises
                // a "Live" notification.
                mbol_Live = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Live"));
            }
        }
        /// <summary>
        /// ConnectionString has no backing field and no attribute, and it raises no notification.
        /// When DatabaseServer, InitialCatalog, Pass or UserName changes, listeners get only that
        /// property's name, and a fresh string exists only on the next read.
        /// </summary>
        public string ConnectionString
        {
            get
            {
                // The initial null is always replaced by the next line, so callers never receive
                // null.
                string functionReturnValue = null;
                // The string is built by plain concatenation in a fixed order. For example,
                // DatabaseServer "srv", InitialCatalog "db", Pass "pw" and UserName "u" give "data
                // source=srv;initial catalog=db;password=pw;user id=u". If a field is still empty,
                // its key appears with no value, as in "data source=;".
                functionReturnValue = "data source=" + DatabaseServer + ";initial catalog=" + InitialCatalog + ";password=" + Pass + ";user id=" + UserName;
                return functionReturnValue;
            }
        }
        /// <summary>
        /// This property is built the same way as ConnectionString and is also recomputed on every
        /// read. The only difference is that it uses SQLServerIP for the data source.
        /// </summary>
        public string ConnectionString_InternalNetwork
        {
            get
            {
                string functionReturnValue = null;
                // For example, SQLServerIP "sqlhost" with the same other values as above gives
                // "data source=sqlhost;initial catalog=db;password=pw;user id=u". A null field is
                // concatenated as an empty string, so the key is still written.
                functionReturnValue = "data source=" + SQLServerIP + ";initial catalog=" + InitialCatalog + ";password=" + Pass + ";user id=" + UserName;
                return functionReturnValue;
            }
        }
    }
}
