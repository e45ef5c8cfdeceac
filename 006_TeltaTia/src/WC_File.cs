using Newtonsoft.Json;
using System;
using System.IO;

namespace TeltaTia
{
    /// <summary>
    /// File Type Object
    /// </summary>
    public class WC_File : WC_DataStructureBase
    {
        /// <summary>
        /// Numeric values are fixed explicitly so a stored or serialized location keeps its meaning
        /// if members are reordered; zero means no folder has been chosen.
        /// </summary>
        public enum FileLocation
        {
            NotSet = 0,
            TempFolder = 1,
            ImageFolder = 2,
            DocumentFolder = 3,
            VideoFolder = 4,
            AudioFolder = 5
        }

        private FileLocation mobj_ServerLocation = FileLocation.NotSet;
        /// <summary>
        /// Server folder where this file is stored
        /// </summary>
        public FileLocation ServerLocation
        {
            get { return mobj_ServerLocation; }
            set
            {
                mobj_ServerLocation = value;
                OnPropertyChanged("ServerLocation");
            }
        }

        /// <summary>
        /// Get Display Text of File Location Enumerator
        /// </summary>
        public string FileLocationDisplay
        {
            // Returns the enum member name, e.g. "ImageFolder" for 2; a value cast in that is not
            // a defined member yields null.
            get { return Enum.GetName(typeof(FileLocation), ServerLocation); }         
        }

        private string mstr_ServerFilePath = "";
        /// <summary>
        /// Local server path or S3 Path for this file
        /// </summary>
        public string ServerFilePath
        {
            get { return mstr_ServerFilePath; }
            set
            {
                mstr_ServerFilePath = value;
                OnPropertyChanged("ServerFilePath");
            }
        }

        /// <summary>
        /// File Name (Client Side Readonly Property)
        /// </summary>
        public string FileName
        {
            // Derived from ServerFilePath on each read, so it has no field and raises no change
            // notification of its own.
            get { return System.IO.Path.GetFileName(ServerFilePath); }
        }

        /// <summary>
        /// File Name (No Extension) (Client Side Readonly Property)
        /// </summary>
        public string FileNameNoExt
        {
            // For "docs/report.pdf" this gives "report"; an empty path gives an empty string.
            get { return System.IO.Path.GetFileNameWithoutExtension(ServerFilePath); }
        }

        /// <summary>
        /// File Extension (Client Side Readonly Property)
        /// </summary>
        public string FileExt
        {
            // Includes the leading dot, e.g. ".pdf"; a path with no extension gives an empty
            // string.
            get { return System.IO.Path.GetExtension(ServerFilePath); }
        }

        private string mstr_RelURL = "";

        /// <summary>
        /// API Relative FIle URL for accessing files on the server
        /// </summary>
        public string RelURL
        {
            get { return mstr_RelURL; }
            set
            {
                mstr_RelURL = value;
                OnPropertyChanged("RelURL");
            }
        }

        private string mstr_FullURL = "";

        /// <summary>
        /// File Full URL for accessing files on the Server
        /// </summary>
        public string FullURL
        {
            get { return mstr_FullURL; }
            set
            {
                mstr_FullURL = value;
                OnPropertyChanged("FullURL");
            }
        }
    }
}
