namespace TeltaTia
{
    /// <summary>
    /// One ConfigSettings row as the web API's config setting search returns it.
    /// </summary>
    public class ConfigSettingDto
    {
        public string SettingBatch { get; set; }
    }

    /// <summary>
    /// Filters for the config setting search. A text filter is sent only when it is not null;
    /// SettingID and paging are always sent.
    /// </summary>
    public class ConfigSettingSearchDto
    {
        public int SettingID { get; set; }
        public string SettingGroup { get; set; }
        public string SettingSubGroup { get; set; }
        public string SettingName { get; set; }
        public string SettingValue { get; set; }
        public string SettingBatch { get; set; }
        public string SettingSubBatch { get; set; }
        public int PageNumber { get; set; }
        public int PageSize { get; set; }
    }
}
