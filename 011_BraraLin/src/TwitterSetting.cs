/*
 * Stores one account's token pair, along with the day offsets and prefix texts for posts about new
 * members, events and news.
 */
namespace BraraLin
{
    using System;
    
    public class TwitterSetting : EntityBase
    {
        public int ID { get; set; }
        public string Twitter_Token { get; set; }
        public string Twitter_TokenSecret { get; set; }
        /// <summary>
        /// Day counts are nullable ints with no sign or range check here.
        /// </summary>
        public Nullable<int> Twitter_NewMemberPostDaysAfterActivated { get; set; }
        public string Twitter_NewMemberPrependPost { get; set; }
        public Nullable<int> Twitter_OrganizationalEventsDaysBeforeStartDate { get; set; }
        public string Twitter_OrganizationalEventsPrepend { get; set; }
        public Nullable<int> Twitter_CommunitylEventsDaysBeforeStartDate { get; set; }
        public string Twitter_CommunityEventsPrepend { get; set; }
        public string Twitter_NewsPrependPost { get; set; }
    }
}
