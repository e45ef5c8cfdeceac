/*
 * Moves files and directories between the local machine and the service's FileSystem and Report
 * endpoints. Remote paths go through GetPath. After SetLocalPathCALLANIXRoot has stored a
 * non-empty root, GetPath prefixes that root and turns forward slashes into backslashes; with no
 * root set, paths pass through unchanged. The mapped path is URL-escaped into a filePath or
 * directoryPath query parameter.
 */
using System;
using System.Collections.Generic;
using System.IO;
using TeltaTia;
using TeltaTia.File;
using TeltaTia.Response;

namespace SyvaLio.FileSystem
{
    public class FileSystemClient : WC_WebServiceClient
    {
        /// <summary>
        /// An empty value means no prefixing. Once set, the root applies to every later call on
        /// this instance.
        /// </summary>
        private string _localPathRoot = "";

        public void SetLocalPathCALLANIXRoot(string path)
        {
            _localPathRoot = path;
        }

        private string GetPath(string path)
        {
            if (_localPathRoot != "")
            {
                // Example with root "C:\data": "/a/b.txt" becomes "C:\data\a\b.txt", and "a/b.txt"
                // gets a backslash inserted so it gives the same result.
                if (path.StartsWith(@"/") || path.StartsWith(@"\"))
                {
                    path = _localPathRoot + path.Replace(@"/", @"\");
                }
                else
                {
                    path = _localPathRoot + @"\" + path.Replace(@"/", @"\");
                }
            }

            return path;
        }

        public ApiResponse UploadCALLANIXFile(string localFilePath, string remoteRootRelativePath)
        {
            // Only the upload trims trailing slashes before mapping, e.g. "docs/" becomes "docs".
            var url = $"FileSystem/File?filePath={Uri.EscapeDataString(GetPath(remoteRootRelativePath.TrimEnd('/', '\\')))}";

            var fileExtension = Path.GetExtension(localFilePath);
            var mediaType = $"application/{fileExtension}";

            return PostFile<TeltaTia.Response.ApiResponse>(url, localFilePath, mediaType);
        }

        public object TestCALLANIXUploadFileApiRoute(string localFilePath, string remoteRootRelativePath)
        {
            var url = $"FileSystem/File?filePath={Uri.EscapeDataString(GetPath(remoteRootRelativePath))}";

            return Get(url);
        }

        public void DownloadCALLANIXFile(string remoteRootRelativePath, string localFilePath)
        {
            var url = $"FileSystem/File?filePath={Uri.EscapeDataString(GetPath(remoteRootRelativePath))}";

            var fileExtension = Path.GetExtension(localFilePath);

            GetFile(url, localFilePath);
        }

        public void UploadCustomReportFile(string localFilePath)
        {
            var url = $"Report/Custom";

            var fileExtension = Path.GetExtension(localFilePath);
            var mediaType = $"application/{fileExtension}";

            PostFile(url, localFilePath, mediaType);
        }

        public List<WC_FileSystemItem> GetCALLANIXFileSystemItems(string remoteRootRelativePath)
        {
            var url = $"FileSystem/Directory/Items?directoryPath={Uri.EscapeDataString(GetPath(remoteRootRelativePath))}";
            return Get<List<WC_FileSystemItem>>(url);
        }

        public void CreateCALLANIXDirectory(string remoteRootRelativePath)
        {
            var url = $"FileSystem/Directory?directoryPath={Uri.EscapeDataString(GetPath(remoteRootRelativePath))}";
            // The directory is named only in the query string; no body is passed.
            Post(url);
        }
    }
}
