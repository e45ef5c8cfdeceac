/*
 * Sends membership requests to the service through the inherited Get and Delete helpers: a count
 * of members due for drop, and drops of a user member or an entity member. Both drop methods start
 * from a route built from the profile id. They then add optional query parameters, joined by '&'
 * after a single '?', only when at least one applies. A call with no extras therefore hits the
 * bare route.
 */
using TeltaTia;
using TeltaTia.Profile;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;

namespace SyvaLio.Profile
{
    public class Membership : WC_WebServiceClient
    {
        public int CountMembersForDrop()
        {
            return Get<int>("Membership/MembersForDrop/Count");
        }


        /// <summary>
        /// Drops a member. For an entity call DropMemberFromEntity, but this function must be used when dropping a user member.
        /// </summary>
        public WC_DropMemberResult DropMember(int profileId, int dropMemberActivityCode = 0, string settingBatch = null)
        {
            var uri = string.Format("Membership/{0}", profileId);

            var queries = new List<string>();
            if(dropMemberActivityCode > 0)
                queries.Add(string.Format("DropMemberActivityCode={0}", dropMemberActivityCode));

            // A null or blank batch name, or "default" in any letter case, is left out. Example:
            // profileId 42, activity code 7 and batch "East Side" give
            // Membership/42?DropMemberActivityCode=7&settingBatch=East%20Side.
            if (!string.IsNullOrWhiteSpace(settingBatch) && settingBatch.ToLower() != "default")
                queries.Add(string.Format("settingBatch={0}", System.Uri.EscapeDataString(settingBatch)));

            if(queries.Any())
                uri = string.Format("{0}?{1}", uri, string.Join("&", queries.ToArray()));

            return Delete<WC_DropMemberResult>(uri);
        }

        public WC_DropMemberResult DropMemberFromEntity(int profileId, string settingBatchName = null)
        {
            // Uses the same filtering and escaping as DropMember, but under the /Entity route and
            // with no activity code parameter.
            var uri = string.Format("Membership/{0}/Entity", profileId);

            var queries = new List<string>();            
            if (!string.IsNullOrWhiteSpace(settingBatchName) && settingBatchName.ToLower() != "default")
                queries.Add(string.Format("settingBatch={0}", System.Uri.EscapeDataString(settingBatchName)));

            if (queries.Any())
                uri = string.Format("{0}?{1}", uri, string.Join("&", queries.ToArray()));

            return Delete<WC_DropMemberResult>(uri);
        }
    }
}
