/*
 * Carries the outcome of a database deployment: the server and catalog details with read-write and
 * read-only logins, plus three text fields for scripting errors, data-transfer messages and
 * scripting progress. All fields start as empty strings, not null, and the properties only store
 * and return values.
 */
using System;

namespace TeltaTia
{
    public class WC_DeploymentDatabaseResult
    {
        private String _scriptingErrors = "";
        private String _dataTransferMessages = "";
        private String _scriptingProgress = "";
        private String _ServerName = "";
        private String _ServerUserName = "";
        private String _ServerPassword = "";
        private String _DatabaseCatalogName = "";
        private String _DatabaseUserName = "";
        /// <summary>
        /// The field and property names are used as they stand. Any code that binds or reflects on
        /// them uses these exact spellings.
        /// </summary>
        private String _DatabasePassord = "";
        private String _DatabaseReadOnlyUserName = "";
        private String _DatabaseReadOnlyPassord = "";

        public String ServerName
        {
            get { return _ServerName; }
            set { _ServerName = value; }
        }
        public String ServerUserName
        {
            get { return _ServerUserName; }
            set { _ServerUserName = value; }
        }
        public String ServerPassword
        {
            get { return _ServerPassword; }
            set { _ServerPassword = value; }
        }
        public String DatabaseCatalogName
        {
            get { return _DatabaseCatalogName; }
            set { _DatabaseCatalogName = value; }
        }
        public String DatabaseUserName
        {
            get { return _DatabaseUserName; }
            set { _DatabaseUserName = value; }
        }
        public String DatabasePassord
        {
            get { return _DatabasePassord; }
            set { _DatabasePassord = value; }
        }
        public String DatabaseReadOnlyUserName
        {
            get { return _DatabaseReadOnlyUserName; }
            set { _DatabaseReadOnlyUserName = value; }
        }
        public String DatabaseReadOnlyPassord
        {
            get { return _DatabaseReadOnlyPassord; }
            set { _DatabaseReadOnlyPassord = value; }
        }

        /// <summary>
        /// Each of the three text properties is replaced as a whole on set. There is no append
        /// helper here, so a caller that builds up messages must join the text itself.
        /// </summary>
        public String ScriptingErrors
        {
            get { return _scriptingErrors; }
            set { _scriptingErrors = value; }
        }
        public String DataTransferMessages
        {
            get { return _dataTransferMessages; }
            set { _dataTransferMessages = value; }
        }

        public String ScriptingProgress
        {
            get { return _scriptingProgress; }
            set { _scriptingProgress = value; }
        }
    }
}
