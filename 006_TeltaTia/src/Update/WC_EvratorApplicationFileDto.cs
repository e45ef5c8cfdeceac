namespace TeltaTia.Update
{
    /// <summary>
    /// A program file of a release (release, beta or alpha channel) that the updater fetches.
    /// </summary>
    public class WC_EvratorApplicationFileDto
    {
        public string FileName { get; set; }

        /// <summary>
        /// FileName with each "." as "|", the form the download routes take (evrator/releasefiles/{name}/Download),
        /// as ApplicationFileUpdateClient converts a file name for its lookups.
        /// </summary>
        public string UrlRouteSafeFileName
        {
            get { return FileName == null ? null : FileName.Replace(".", "|"); }
        }
    }
}
