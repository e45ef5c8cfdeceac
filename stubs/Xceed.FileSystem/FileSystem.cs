// Stand-in for Xceed.FileSystem (outside library, not to be had): a file or folder on disk, named by its path.
namespace Xceed.FileSystem
{
    public abstract class FileSystemItem
    {
        protected FileSystemItem(string fullName) { FullName = System.IO.Path.GetFullPath(fullName); }
        public string FullName { get; }
        public string Name => System.IO.Path.GetFileName(FullName.TrimEnd(System.IO.Path.DirectorySeparatorChar));
        public abstract bool Exists { get; }
    }

    public abstract class AbstractFile : FileSystemItem
    {
        protected AbstractFile(string fullName) : base(fullName) { }
    }

    public abstract class AbstractFolder : FileSystemItem
    {
        protected AbstractFolder(string fullName) : base(fullName) { }
    }

    public class DiskFile : AbstractFile
    {
        public DiskFile(string fullName) : base(fullName) { }
        public override bool Exists => System.IO.File.Exists(FullName);
    }

    public class DiskFolder : AbstractFolder
    {
        public DiskFolder(string fullName) : base(fullName) { }
        public override bool Exists => System.IO.Directory.Exists(FullName);
    }
}
