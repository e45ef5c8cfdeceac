// Stand-in for Xceed.Zip (outside library, not to be had): a zip archive on disk whose files are
// extracted by DotNetZip. The licence key is only held; the stand-in checks no key.
using Xceed.FileSystem;

namespace Xceed.Zip
{
    public static class Licenser
    {
        public static string LicenseKey { get; set; }
    }

    public class ZipArchive
    {
        private readonly AbstractFile _file;

        public ZipArchive(AbstractFile zipFile) { _file = zipFile; }

        /// <summary>Extracts the archive's files into the folder; recursive keeps sub-folders,
        /// replaceExistingFiles overwrites files already there (else they are kept).</summary>
        public void CopyFilesTo(AbstractFolder destinationFolder, bool recursive, bool replaceExistingFiles)
        {
            System.IO.Directory.CreateDirectory(destinationFolder.FullName);
            using (var zip = Ionic.Zip.ZipFile.Read(_file.FullName))
            {
                foreach (var entry in zip)
                {
                    if (!recursive && entry.FileName.TrimEnd('/').Contains("/")) continue;
                    entry.Extract(destinationFolder.FullName, replaceExistingFiles
                        ? Ionic.Zip.ExtractExistingFileAction.OverwriteSilently
                        : Ionic.Zip.ExtractExistingFileAction.DoNotOverwrite);
                }
            }
        }
    }
}
