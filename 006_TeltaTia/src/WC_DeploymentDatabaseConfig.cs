/*
 * Holds the settings for a database deployment: the target server and its server-level login, the
 * target catalog with a read-write login and a read-only login, the source server, catalog and
 * login, and a flag for copying data from the source. All text fields start as empty strings and
 * the flag starts false. Properties are plain get/set with no validation and no change
 * notification, so any checks belong to the code that reads this object.
 */
using System;

namespace TeltaTia
{
    public class WC_DeploymentDatabaseConfig
    {

        /// <summary>
        /// A server-level login, kept apart from the catalog-level logins below.
        /// </summary>
        private string _targetServerName = "";
        private string _targetServerUserName = "";
        private string _targetServerPassword = "";
        private string _targetDatabaseCatalogName = "";
        /// <summary>
        /// A read-write login for the target catalog. It is separate from the read-only pair that
        /// follows.
        /// </summary>
        private string _targetDatabaseUserName = "";
        private string _targetDatabasePassword = "";
        /// <summary>
        /// A second, read-only login pair for the same target catalog.
        /// </summary>
        private string _targetDatabaseReadOnlyUserName = "";
        private string _targetDatabaseReadOnlyPassword = "";
        /// <summary>
        /// The source side has only a catalog-level login, with no server-level user and password
        /// pair.
        /// </summary>
        private string _sourceServerName = "";
        private string _sourceDatabaseCatalogName = "";
        private string _sourceDatabaseUserName = "";
        private string _sourceDatabasePassword = "";
        /// <summary>
        /// Off by default, so unless a caller sets it, nothing here asks for source data to be
        /// copied.
        /// </summary>
        private Boolean _copyDataFromSource = false;


        public String TargetServerName
        {
            get { return _targetServerName; }
            set { _targetServerName = value; }
        }
        public string TargetServerUserName
        {
            get { return _targetServerUserName; }
            set { _targetServerUserName = value; }
        }
        public string TargetServerPassword
        {
            get { return _targetServerPassword; }
            set { _targetServerPassword = value; }
        }
        public string TargetDatabaseCatalogName
        {
            get { return _targetDatabaseCatalogName; }
            set { _targetDatabaseCatalogName = value; }
        }
        public string TargetDatabaseUserName
        {
            get { return _targetDatabaseUserName; }
            set { _targetDatabaseUserName = value; }
        }
        public string TargetDatabasePassword
        {
            get { return _targetDatabasePassword; }
            set { _targetDatabasePassword = value; }
        }

        public string TargetDatabaseReadOnlyUserName
        {
            get { return _targetDatabaseReadOnlyUserName; }
            set { _targetDatabaseReadOnlyUserName = value; }
        }
        public string TargetDatabaseReadOnlyPassword
        {
            get { return _targetDatabaseReadOnlyPassword; }
            set { _targetDatabaseReadOnlyPassword = value; }
        }

        public string SourceServerName
        {
            get { return _sourceServerName; }
            set { _sourceServerName = value; }
        }
        public string SourceDatabaseCatalogName
        {
            get { return _sourceDatabaseCatalogName; }
            set { _sourceDatabaseCatalogName = value; }
        }
        public string SourceDatabaseUserName
        {
            get { return _sourceDatabaseUserName; }
            set { _sourceDatabaseUserName = value; }
        }
        public string SourceDatabasePassword
        {
            get { return _sourceDatabasePassword; }
            set { _sourceDatabasePassword = value; }
        }

        public Boolean CopyDataFromSource
        {
            get { return _copyDataFromSource; }
            set { _copyDataFromSource = value; }
        }

    }
}
