namespace TeltaTia.Profile.Import
{
    /// <summary>
    /// An Excel file of profiles to import; LocalFilePath is the file on this machine.
    /// </summary>
    public class ProfileImportConfigDto
    {
        public string LocalFilePath { get; set; }
    }

    /// <summary>
    /// An Excel file of profiles to check before the import.
    /// </summary>
    public class ProfileImportValidationConfigDto
    {
        public string LocalFilePath { get; set; }
    }

    /// <summary>
    /// Outcome of checking a profile import file: HasError, with the reason in Message.
    /// </summary>
    public class ProfileImportValidationResultDto
    {
        public bool HasError { get; set; }
        public string Message { get; set; }
    }
}
