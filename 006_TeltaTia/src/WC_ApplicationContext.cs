/*
 * Carries application settings as plain string properties, with no base class and no change
 * notification. It holds LicKey, database connection details, two web roots, and six folder
 * groups: media, images, documents, audio, video and temp. Each folder group repeats the same four
 * values: a local folder path, a relative URL, a full URL and a full secure URL. Nothing in the
 * class derives one value from another, so whoever fills it must set each value on its own. Every
 * field starts as an empty string.
 */
namespace TeltaTia
{
    public class WC_ApplicationContext
    {
        //LicKey
        public string LicKey
        {
            get { return this._licKey; }
            // Setters store the value as given, with no trimming, validation or null check; a null
            // set here comes back out of the getter as null.
            set { this._licKey = value; }
        }
        private string _licKey = "";

        //DBConnectionString
        public string ConnectionString
        {
            get { return this._connectionString; }
            // ConnectionString and the four Database* properties are independent fields. Setting
            // DatabaseName, DatabaseServerName, DatabaseUserName or DatabasePassword does not
            // change ConnectionString, and setting ConnectionString does not fill them in. The two
            // can disagree unless the caller keeps them matched.
            set { this._connectionString = value; }
        }
        private string _connectionString = "";

        //DatabaseName
        public string DatabaseName
        {
            get { return this._databaseName; }
            set { this._databaseName = value; }
        }
        private string _databaseName = "";

        //DatabaseServerName
        public string DatabaseServerName
        {
            get { return this._databaseServerName; }
            set { this._databaseServerName = value; }
        }
        private string _databaseServerName = "";

        //DatabaseUserName
        public string DatabaseUserName
        {
            get { return this._databaseUserName; }
            set { this._databaseUserName = value; }
        }
        private string _databaseUserName = "";

        //DatabasePassword
        public string DatabasePassword
        {
            get { return this._databasePassword; }
            // DatabasePassword is held as an ordinary string like the other fields, and the getter
            // returns it unchanged.
            set { this._databasePassword = value; }
        }
        private string _databasePassword = "";

        //WebRoot
        public string WebRoot
        {
            get { return this._webRoot; }
            // WebRoot and WebRootSecure are stored separately. The FullURL_* and FullSecureURL_*
            // values below are not built from them, so changing a web root leaves those full URLs
            // as they were.
            set { this._webRoot = value; }
        }
        private string _webRoot = "";

        //WebRootSecure
        public string WebRootSecure
        {
            get { return this._webRootSecure; }
            set { this._webRootSecure = value; }
        }
        private string _webRootSecure = "";


        //4 paths -- MEDIA

        //FolderPath_MediaFolderLocalFolderPath
        public string FolderPath_MediaFolderLocalFolderPath
        {
            // This value and the three URL values after it are separate strings. Nothing here
            // checks that they refer to the same folder, or that a path or URL is well formed.
            get { return this._folderPath_MediaFolderLocalFolderPath; }
            set { this._folderPath_MediaFolderLocalFolderPath = value; }
        }
        private string _folderPath_MediaFolderLocalFolderPath = "";

        //RelativeURL_MediaFolder
        public string RelativeURL_MediaFolder
        {
            get { return this._relativeURL_MediaFolder; }
            // Relative and full URLs are not joined or compared here. For example, giving
            // RelativeURL_MediaFolder a new value leaves FullURL_MediaFolder and
            // FullSecureURL_MediaFolder unchanged.
            set { this._relativeURL_MediaFolder = value; }
        }
        private string _relativeURL_MediaFolder = "";

        //FullURL_MediaFolder
        public string FullURL_MediaFolder
        {
            get { return this._fullURL_MediaFolder; }
            set { this._fullURL_MediaFolder = value; }
        }
        private string _fullURL_MediaFolder = "";

        //FullSecureURL_MediaFolder
        public string FullSecureURL_MediaFolder
        {
            get { return this._fullSecureURL_MediaFolder; }
            // The secure variant is a separate field from the plain full URL, so the two must be
            // set one by one even when they differ only in scheme.
            set { this._fullSecureURL_MediaFolder = value; }
        }
        private string _fullSecureURL_MediaFolder = "";

        //4 paths -- Images

        //FolderPath_ImagesFolderLocalFolderPath
        public string FolderPath_ImagesFolderLocalFolderPath
        {
            get { return this._folderPath_ImagesFolderLocalFolderPath; }
            // The images group has the same four-field layout as the media group, and its values
            // are just as unlinked.
            set { this._folderPath_ImagesFolderLocalFolderPath = value; }
        }
        private string _folderPath_ImagesFolderLocalFolderPath = "";

        //RelativeURL_ImagesFolder
        public string RelativeURL_ImagesFolder
        {
            get { return this._relativeURL_ImagesFolder; }
            set { this._relativeURL_ImagesFolder = value; }
        }
        private string _relativeURL_ImagesFolder = "";

        //FullURL_ImagesFolder
        public string FullURL_ImagesFolder
        {
            get { return this._fullURL_ImagesFolder; }
            set { this._fullURL_ImagesFolder = value; }
        }
        private string _fullURL_ImagesFolder = "";

        //FullSecureURL_ImagesFolder
        public string FullSecureURL_ImagesFolder
        {
            get { return this._fullSecureURL_ImagesFolder; }
            set { this._fullSecureURL_ImagesFolder = value; }
        }
        private string _fullSecureURL_ImagesFolder = "";


        //4 paths -- Documents folder

        //FolderPath_DocumentsFolderLocalFolderPath
        public string FolderPath_DocumentsFolderLocalFolderPath
        {
            // The documents group uses the same layout. Empty strings are the defaults, so a
            // reader cannot tell an unset path from one deliberately left blank.
            get { return this._folderPath_DocumentsFolderLocalFolderPath; }
            set { this._folderPath_DocumentsFolderLocalFolderPath = value; }
        }
        private string _folderPath_DocumentsFolderLocalFolderPath = "";

        //RelativeURL_DocumentsFolder
        public string RelativeURL_DocumentsFolder
        {
            get { return this._relativeURL_DocumentsFolder; }
            set { this._relativeURL_DocumentsFolder = value; }
        }
        private string _relativeURL_DocumentsFolder = "";

        //FullURL_DocumentsFolder
        public string FullURL_DocumentsFolder
        {
            get { return this._fullURL_DocumentsFolder; }
            set { this._fullURL_DocumentsFolder = value; }
        }
        private string _fullURL_DocumentsFolder = "";

        //FullSecureURL_DocumentsFolder
        public string FullSecureURL_DocumentsFolder
        {
            get { return this._fullSecureURL_DocumentsFolder; }
            set { this._fullSecureURL_DocumentsFolder = value; }
        }
        private string _fullSecureURL_DocumentsFolder = "";





        //4 paths -- Audio folder

        //FolderPath_AudioFolderLocalFolderPath
        public string FolderPath_AudioFolderLocalFolderPath
        {
            // The audio group stores its values the same way, with no checks on path or URL
            // format.
            get { return this._folderPath_AudioFolderLocalFolderPath; }
            set { this._folderPath_AudioFolderLocalFolderPath = value; }
        }
        private string _folderPath_AudioFolderLocalFolderPath = "";

        //RelativeURL_AudioFolder
        public string RelativeURL_AudioFolder
        {
            get { return this._relativeURL_AudioFolder; }
            set { this._relativeURL_AudioFolder = value; }
        }
        private string _relativeURL_AudioFolder = "";

        //FullURL_AudioFolder
        public string FullURL_AudioFolder
        {
            get { return this._fullURL_AudioFolder; }
            set { this._fullURL_AudioFolder = value; }
        }
        private string _fullURL_AudioFolder = "";

        //FullSecureURL_AudioFolder
        public string FullSecureURL_AudioFolder
        {
            get { return this._fullSecureURL_AudioFolder; }
            set { this._fullSecureURL_AudioFolder = value; }
        }
        private string _fullSecureURL_AudioFolder = "";




        //4 paths - Video folder

        //FolderPath_VideoFolderLocalFolderPath
        public string FolderPath_VideoFolderLocalFolderPath
        {
            // As in every group, the four video values are independent setters with no change
            // notification.
            get { return this._folderPath_VideoFolderLocalFolderPath; }
            set { this._folderPath_VideoFolderLocalFolderPath = value; }
        }
        private string _folderPath_VideoFolderLocalFolderPath = "";

        //RelativeURL_VideoFolder
        public string RelativeURL_VideoFolder
        {
            get { return this._relativeURL_VideoFolder; }
            set { this._relativeURL_VideoFolder = value; }
        }
        private string _relativeURL_VideoFolder = "";

        //FullURL_VideoFolder
        public string FullURL_VideoFolder
        {
            get { return this._fullURL_VideoFolder; }
            set { this._fullURL_VideoFolder = value; }
        }
        private string _fullURL_VideoFolder = "";

        //FullSecureURL_VideoFolder
        public string FullSecureURL_VideoFolder
        {
            get { return this._fullSecureURL_VideoFolder; }
            set { this._fullSecureURL_VideoFolder = value; }
        }
        private string _fullSecureURL_VideoFolder = "";



        //4 paths - TEMP folder

        //FolderPath_TempFolderLocalFolderPath
        public string FolderPath_TempFolderLocalFolderPath
        {
            // The temp group follows the same pattern; nothing here creates, clears or checks the
            // folder it names.
            get { return this._folderPath_TempFolderLocalFolderPath; }
            set { this._folderPath_TempFolderLocalFolderPath = value; }
        }
        private string _folderPath_TempFolderLocalFolderPath = "";

        //RelativeURL_TempFolder
        public string RelativeURL_TempFolder
        {
            get { return this._relativeURL_TempFolder; }
            set { this._relativeURL_TempFolder = value; }
        }
        private string _relativeURL_TempFolder = "";

        //FullURL_TempFolder
        public string FullURL_TempFolder
        {
            get { return this._fullURL_TempFolder; }
            set { this._fullURL_TempFolder = value; }
        }
        private string _fullURL_TempFolder = "";

        //FullSecureURL_TempFolder
        public string FullSecureURL_TempFolder
        {
            // If FullSecureURL_TempFolder is left empty, its getter returns the empty string;
            // there is no fallback to FullURL_TempFolder or any other value.
            get { return this._fullSecureURL_TempFolder; }
            set { this._fullSecureURL_TempFolder = value; }
        }
        private string _fullSecureURL_TempFolder = "";


    }
}
