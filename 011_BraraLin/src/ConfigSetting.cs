/*
 * Stores one configuration setting as a string name and value, tagged with group, subgroup, batch
 * and sub-batch strings, and adds a second value field, SettingValue_Large, beside SettingValue.
 */
namespace BraraLin
{
    public class ConfigSetting:EntityBase
    {
        public int SettingID { get; set; }
        public string SettingGroup { get; set; }
        public string SettingName { get; set; }
        public string SettingValue { get; set; }
        public string SettingBatch { get; set; }
        public string SettingSubBatch { get; set; }
        public string SettingValue_Large { get; set; }
        public string SettingSubGroup { get; set; }

        public ConfigSetting()
        {
        }
    }
}
