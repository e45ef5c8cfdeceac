/*
 * Stores one named social media configuration value, where the SettingName enum decides what type
 * the value should have. SettingType maps names to int, bool or, by default, string. On its first
 * read, a null SettingValue is filled with the default for that type from GetObjectDefaultValue.
 * Setters here use the string overload of OnPropertyChanged, and changing SettingName also
 * announces SettingDisplayName, which is derived from it.
 */
using System;

namespace TeltaTia
{
    [Serializable]
    public class WC_SocialMediaSetting : WC_DataStructureBase
    {
        /// <summary>
        /// NotSet is the field default. Any name not listed in SettingType's switch, NotSet
        /// included, is typed as string.
        /// </summary>
        public enum SettingNameEnum
        {
            NotSet,
            FacebookUsername,
            FacebookToken,
            FacebookTokenSecret,
            TwitterUsername,
            TwitterToken,
            TwitterTokenSecret,
            FacebookPublishNewMembers,
            FacebookPublishUpcomingEvents,
            FacebookPublishNews,
            FacebookPublishEventsXDaysBeforeEventStarts,
            TwitterPublishNewMembers,
            TwitterPublishUpcomingEvents,
            TwitterPublishNews,
            TwitterPublishEventsXDaysBeforeEventStarts,
            FacebookAdminEmail,
            TwitterAdminEmail,
            FacebookPromptUserToPost,
            TwitterPropmtUserToPost,
            FacebookPageID,
            FacebookPageName,
            FacebookPageAuthenticationToken,
            FacebookUserID,
            TimeOfDayForOfflineToPostings
        }

        private int mint_ID = 0;

        public int ID
        {
            get { return mint_ID; }
            set
            {
                mint_ID = value;
                this.OnPropertyChanged("ID");
            }
        }

        private SettingNameEnum mobj_SettingName = SettingNameEnum.NotSet;

        public SettingNameEnum SettingName
        {
            get { return mobj_SettingName; }
            set
            {
                mobj_SettingName = value;
                this.OnPropertyChanged("SettingName");
                // SettingDisplayName is computed from SettingName, so bound views need this second
                // notification to refresh it.
                this.OnPropertyChanged("SettingDisplayName");
            }
        }

        public string SettingName_String
        {
            get { return SettingName.ToString(); }
        }

        public string SettingDisplayName
        {
            get
            {
                return SettingName.ToString();
            }
        }

        private object mobj_SettingValue = null;

        public object SettingValue
        {
            get
            {
                // A null value is replaced lazily, and it is assigned through the property setter,
                // so the first read itself raises a SettingValue change notification. Once filled,
                // the value is not reset if SettingName later changes to one with a different
                // type.
                if (mobj_SettingValue == null)
                {
                    // For example, with SettingName FacebookPublishNews this asks
                    // GetObjectDefaultValue for the default of bool.
                    SettingValue = GetObjectDefaultValue(SettingType);
                }
                return mobj_SettingValue;
            }
            set
            {
                mobj_SettingValue = value;
                this.OnPropertyChanged("SettingValue");
            }
        }

        public Type SettingType
        {
            get 
            {
                // For example, FacebookPublishEventsXDaysBeforeEventStarts maps to int,
                // TwitterPublishNews maps to bool, and FacebookToken falls through to string.
                switch (SettingName)
                {
                    case SettingNameEnum.FacebookPublishEventsXDaysBeforeEventStarts:
                    case SettingNameEnum.TwitterPublishEventsXDaysBeforeEventStarts:
                        return typeof(int);
                    case SettingNameEnum.FacebookPublishNewMembers:
                    case SettingNameEnum.FacebookPublishUpcomingEvents:
                    case SettingNameEnum.FacebookPublishNews:
                    case SettingNameEnum.TwitterPublishNewMembers:
                    case SettingNameEnum.TwitterPublishUpcomingEvents:
                    case SettingNameEnum.TwitterPublishNews:
                    case SettingNameEnum.FacebookPromptUserToPost:
                    case SettingNameEnum.TwitterPropmtUserToPost:
                        return typeof(bool);
                    default:
                        return typeof(string);
                }
            }
        }
    }
}
