/*
 * Manages membership levels over the "MembershipLevel" and "MembershipLevels" routes and adds two
 * bulk operations on profiles. The bulk methods use fixed relative paths instead of the route
 * builders and check the status themselves. They throw InvalidOperationException carrying the
 * response body, so their messages lack the WC_API_Error header, license key and request URL that
 * EnsureRequestSuccess adds.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using TeltaTia;
using SyvaLio;

namespace SyvaLio
{
    public class MembershipLevelClient : EntityModularClient<int, WC_MembershipLevel>
    {
        public MembershipLevelClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        protected override string BuildEntityUri()
        {
            return BuildEntityUri("MembershipLevel");
        }

        protected override string BuildPluralEntityUri()
        {
            return BuildEntityUri("MembershipLevels");
        }

        /// <summary>
        /// A null or empty profileIds throws before anything is sent. Notification addresses may be
        /// null or empty and are passed into WithNotificationsDto without a check.
        /// </summary>
        public void AssignToProfiles(int newMembershipLevelId, IEnumerable<int> profileIds, IEnumerable<string> notificationEmailAddresses)
        {
            if (profileIds == null || !profileIds.Any()) throw new ArgumentNullException("profileIds", "Profiles IDs are required.");
            // For example, level 5 posts to "MembershipLevel/5/AssignToProfiles".
            var url = string.Format("MembershipLevel/{0}/AssignToProfiles", newMembershipLevelId);
            var dto = new WithNotificationsDto<IEnumerable<int>>(profileIds, notificationEmailAddresses);
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(url, dto).Result;

            if (!response.IsSuccessStatusCode)
            {
                throw new InvalidOperationException(response.Content.ReadAsStringAsync().Result);
            }
        }

        public void UpdateRelatedProfileAffCodes(IEnumerable<ProfileRelationTypeChangeDto> changes)
        {
            if (changes == null || !changes.Any()) throw new ArgumentNullException("changes", "Profile relation changes are required.");
            // Sends the whole change list as one PUT JSON body.
            var url = "MembershipLevel/ProfileRelation/UpdateRelatedAffCodes";
            HttpResponseMessage response = HttpClient.PutAsJsonAsync(url, changes).Result;
            if (!response.IsSuccessStatusCode)
            {
                throw new InvalidOperationException(response.Content.ReadAsStringAsync().Result);
            }
        }
    }
}
