/*
 * Stores one named setting as strings, with SettingValue_Large as a second value field.
 */
namespace BraraLin
{
    public class SocialMediaSetting : EntityBase
    {
        public int ID { get; set; }
        public string SettingName { get; set; }
        public string SettingValue { get; set; }
        public string SettingValue_Large { get; set; }
        public string SettingType { get; set; }
    }
}
