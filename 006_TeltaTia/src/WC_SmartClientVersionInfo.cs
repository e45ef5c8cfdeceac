/*
 * Holds VersionGroup, two EXE version strings, a server name and URL, and two change dates. Each
 * setter stores the value and then calls the inherited OnPropertyChanged with the property's name.
 * None of these properties carry WC_DataStructure.
 */
using System;

namespace TeltaTia
{
    public class WC_SmartClientVersionInfo : WC_DataStructureBase
    {
        //VersionGroup
        public string VersionGroup
        {
            // Version values are kept as text and never parsed here. Ordinal string comparison
            // would put "10.0" before "9.5", so callers comparing versions must parse them first.
            get { return this.mstr_VersionGroup; }
            set { this.mstr_VersionGroup = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("VersionGroup")); }
        }
        private string mstr_VersionGroup = "";

        //SelvaTixEXEVersion
        public string SelvaTixEXEVersion
        {
            get { return this.mstr_SelvaTixEXEVersion; }
            set { this.mstr_SelvaTixEXEVersion = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SelvaTixEXEVersion")); }
        }
        private string mstr_SelvaTixEXEVersion = "";

        //SetupeEXEVersion
        public string SetupeEXEVersion
        {
            get { return this.mstr_SetupeEXEVersion; }
            set { this.mstr_SetupeEXEVersion = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SetupeEXEVersion")); }
        }
        private string mstr_SetupeEXEVersion = "";

        //ServerName
        public string ServerName
        {
            get { return this.mstr_ServerName; }
            set { this.mstr_ServerName = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ServerName")); }
        }
        private string mstr_ServerName = "";

        //ServerURL
        public string ServerURL
        {
            get { return this.mstr_ServerURL; }
            set { this.mstr_ServerURL = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ServerURL")); }
        }
        private string mstr_ServerURL = "";

        //SelvaTixEXEDateChanged
        public DateTime SelvaTixEXEDateChanged
        {
            get { return this.mstr_SelvaTixEXEDateChanged; }
            set { this.mstr_SelvaTixEXEDateChanged = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SelvaTixEXEDateChanged")); }
        }
        /// <summary>
        /// DateTime.Now is read as each instance is constructed, so an unset date holds that
        /// instance's creation time in local time rather than a minimum or empty value.
        /// </summary>
        private DateTime mstr_SelvaTixEXEDateChanged = DateTime.Now;

        //SetupEXEDateChanged
        public DateTime SetupEXEDateChanged
        {
            get { return this.mstr_SetupEXEDateChanged; }
            // The setup date reads DateTime.Now separately for its own default, so the two
            // defaults of one instance can differ by a few ticks.
            set { this.mstr_SetupEXEDateChanged = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("SetupEXEDateChanged")); }
        }
        private DateTime mstr_SetupEXEDateChanged = DateTime.Now;


    }
}
