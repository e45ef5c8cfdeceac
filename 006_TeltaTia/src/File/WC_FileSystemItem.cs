namespace TeltaTia.File
{
    /// <summary>
    /// A file or folder under the web site's file root, as the file system API lists it. FullPath is
    /// the path from that root, ItemName the last part of it.
    /// </summary>
    public class WC_FileSystemItem
    {
        public string ItemName { get; set; }
        public string FullPath { get; set; }
        public bool IsDirectory { get; set; }
    }
}
