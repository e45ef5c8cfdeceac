/*
 * Wraps profile-related HTTP endpoints in synchronous methods. Each method builds a relative URI,
 * sends one request through the base class's HttpClient and blocks on .Result. It then checks the
 * status and deserializes the body into the requested DTO. Some paths come from BuildEntityUri in
 * the base class, and others are literal strings resolved against the HttpClient's base address.
 * Apart from the shared HttpClient and a WebApiHelper that some methods hand the URI to before
 * sending, nothing is kept between calls. Which exception type a failure raises depends on which
 * status check the method uses.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using Newtonsoft.Json;
using TeltaTia;
using TeltaTia.Member;
using TeltaTia.Profile;
using TeltaTia.Profile.Import;
using SyvaLio.Profile;

namespace SyvaLio
{
    public class ProfileClient : EntityClient<int, WC_Profile>
    {
        /// <summary>
        /// One helper per client instance. Only its LogRequestIfNecessary is called, with the
        /// relative URI, just before some of the requests.
        /// </summary>
        private readonly WebApiHelper _webApiHelper = new WebApiHelper();

        public ProfileClient(HttpClient httpClient) : base(httpClient, null)
        {
        }

        #region Profile Specific Methods
        public WC_ProfileMin GetProfileLimited(int profileId)
        {
            // Here the prefix comes from BuildEntityUri with an explicit "Profile" argument, and
            // the id and Limited segments are appended: id 42 gives "{prefix}/42/Limited". .Result
            // blocks the calling thread until the response arrives.
            HttpResponseMessage response = HttpClient.GetAsync(string.Format("{0}/{1}/Limited", BuildEntityUri("Profile"), profileId.ToString())).Result;
            // Throws HttpRequestException on any non-2xx status, before the body is read; most
            // methods below rely on the same check.
            response.EnsureSuccessStatusCode();

            WC_ProfileMin profile = response.Content.ReadAsAsync<WC_ProfileMin>().Result;
            return profile;
        }

        public IEnumerable<WC_Profile> GetRelatedProfiles(int profileId)
        {
            HttpResponseMessage response = HttpClient.GetAsync(string.Format("{0}/{1}/RelatedProfiles", BuildEntityUri(), profileId.ToString())).Result;
            response.EnsureSuccessStatusCode();

            IEnumerable<WC_Profile> profiles = response.Content.ReadAsAsync<IEnumerable<WC_Profile>>().Result;
            return profiles;
        }
        /// <summary>
        /// Same call as the overload above, with the relation type appended as a third segment:
        /// profile 5 with type 2 gives "{prefix}/5/RelatedProfiles/2".
        /// </summary>
        public IEnumerable<WC_Profile> GetRelatedProfiles(int profileId, int relationTypeId)
        {
            HttpResponseMessage response = HttpClient.GetAsync(string.Format("{0}/{1}/RelatedProfiles/{2}", BuildEntityUri(), profileId.ToString(), relationTypeId.ToString())).Result;
            response.EnsureSuccessStatusCode();

            IEnumerable<WC_Profile> profiles = response.Content.ReadAsAsync<IEnumerable<WC_Profile>>().Result;
            return profiles;
        }

        public IEnumerable<WC_CertificationActivity> GetCertificationActivities(int profileId)
        {
            HttpResponseMessage response = HttpClient.GetAsync(string.Format("{0}/{1}/Certifications/Activities", BuildEntityUri(), profileId.ToString())).Result;
            response.EnsureSuccessStatusCode();

            IEnumerable<WC_CertificationActivity> activities = response.Content.ReadAsAsync<IEnumerable<WC_CertificationActivity>>().Result;
            return activities;
        }

        public IEnumerable<WC_ProfileCertificationType> GetProfileCertificationTypes(int profileId)
        {
            HttpResponseMessage response = HttpClient.GetAsync(string.Format("{0}/{1}/Certifications/Types", BuildEntityUri(), profileId.ToString())).Result;
            response.EnsureSuccessStatusCode();

            IEnumerable<WC_ProfileCertificationType> types = response.Content.ReadAsAsync<IEnumerable<WC_ProfileCertificationType>>().Result;
            return types;
        }

        public WC_ProfileImage GetProfileImage(int profileid)
        {
            // This is a literal relative path, so it resolves against the HttpClient's BaseAddress
            // rather than going through BuildEntityUri.
            var uri = "Profiles/" + profileid.ToString() + "/ProfileImage";
            _webApiHelper.LogRequestIfNecessary(uri);
            var response = HttpClient.GetAsync(uri).Result;
            response.EnsureSuccessStatusCode();
            var image = response.Content.ReadAsAsync<WC_ProfileImage>().Result;
            return image;
        }

        public WC_ProfileImage UploadProfileImage(int profileid, string localFilePath)
        {
            var uri = "Profiles/" + profileid.ToString() + "/UploadProfileImage";
            // The content type is derived from the local file's extension. It is passed, with the
            // path, to the base class's PostFile, whose WC_ProfileImage result is returned.
            string extension = Path.GetExtension(localFilePath);
            string contentType = "image/" + extension;
            _webApiHelper.LogRequestIfNecessary(uri);
            return PostFile<WC_ProfileImage>(uri, localFilePath, contentType);
        }

        public void RemoveProfileImage(int profileid)
        {
            var uri = "Profiles/" + profileid.ToString() + "/ProfileImage";
            _webApiHelper.LogRequestIfNecessary(uri);
            // A DELETE with no body; only the status is checked and nothing is read back.
            var response = HttpClient.DeleteAsync(uri).Result;
            response.EnsureSuccessStatusCode();
        }

        public IEnumerable<WC_ProfilePermission> GetProfilePermissions(int profileId)
        {
            var response = HttpClient.GetAsync($"{BuildEntityUri()}/{profileId}/ProfilePermissions").Result;
            response.EnsureSuccessStatusCode();
            var profilePermissions = response.Content.ReadAsAsync<IEnumerable<WC_ProfilePermission>>().Result;
            return profilePermissions;
        }

        public int CreateProfilePermission(WC_ProfilePermission permission)
        {
            // The owning profile is taken from the DTO itself, so permission.ProfileId must be set
            // before calling.
            var uri = $"Profile/{permission.ProfileId}/ProfilePermissions";
            _webApiHelper.LogRequestIfNecessary(uri);
            var response = HttpClient.PostAsJsonAsync(uri, permission).Result;
            // The status is checked by the base class's EnsureRequestSuccess rather than
            // EnsureSuccessStatusCode. The body is then read as the int the server returns.
            EnsureRequestSuccess(response);
            var result = response.Content.ReadAsAsync<int>().Result;
            return result;
        }

        public void DeleteProfilePermission(WC_ProfilePermission permission)
        {
            // Both ProfileId and Id of the permission go into the path; none of the DTO's other
            // fields are sent.
            var uri = $"Profile/{permission.ProfileId}/ProfilePermission/{permission.Id}";
            _webApiHelper.LogRequestIfNecessary(uri);
            var response = HttpClient.DeleteAsync(uri).Result;
            response.EnsureSuccessStatusCode();
        }

        public IDictionary<int, PermissionGrantMethodEnum> GetProfileIdsAndGrantMethodWithSecurityRight(int profileId, ProfilePermissionTypeEnum profilePermissionType)
        {
            // "G" gives the enum member's name, or its number as text if the value is not a
            // defined member, and that becomes the last path segment.
            var profilePermissionTypeStr = profilePermissionType.ToString("G");
            var uri = $"Profile/{profileId}/GetProfileIdsAndGrantMethodWithSecurityRight/{profilePermissionTypeStr}";
            _webApiHelper.LogRequestIfNecessary(uri);
            var response = HttpClient.GetAsync(uri).Result;
            response.EnsureSuccessStatusCode();
            // The JSON object's keys are read back as ints, each mapped to a
            // PermissionGrantMethodEnum.
            var result = response.Content.ReadAsAsync<Dictionary<int, PermissionGrantMethodEnum>>().Result;
            return result;
        }

        public void MemberActivityBulkCreate(MemberActivityBulkCreateDto createSettings)
        {
            // Posted to a literal MemberActivity path rather than under Profile, with the settings
            // object serialized as the JSON body.
            var response = HttpClient.PostAsJsonAsync("MemberActivity/BulkCreate", createSettings).Result;
            response.EnsureSuccessStatusCode();
        }

        public ProfileAccessGuidDto GetProfileAccessByGuid(string guid)
        {
            // The guid text is concatenated into the path unchanged.
            var response = HttpClient.GetAsync("ProfileAccessGuid/" + guid).Result;
            response.EnsureSuccessStatusCode();

            ProfileAccessGuidDto results = response.Content.ReadAsAsync<ProfileAccessGuidDto>().Result;
            return results;
        }

        public List<ProfilePortalSwitchingAccessDto> GetPortalProfileSwitchingAccessList(int profileId)
        {
            var response = HttpClient.GetAsync($"Profile/{profileId}/PortalSwitchingAccessList").Result;
            response.EnsureSuccessStatusCode();
            var results = response.Content.ReadAsAsync<List<ProfilePortalSwitchingAccessDto>>().Result;
            return results;
        }

        #endregion

        #region Membership Level Specific

        public WC_MembershipLevel GetProfileMembershipLevel(int profileId)
        {
            var uri = $"Profile/{profileId}/MembershipLevel";
            _webApiHelper.LogRequestIfNecessary(uri);
            var response = HttpClient.GetAsync(uri).Result;
            response.EnsureSuccessStatusCode();
            return response.Content.ReadAsAsync<WC_MembershipLevel>().Result;
        }

        public WC_MembershipLevel GetProfileAutoAssignedMembershipLevel(int profileId)
        {
            var uri = $"Profile/{profileId}/AutoAssignedMembershipLevel";
            _webApiHelper.LogRequestIfNecessary(uri);
            var response = HttpClient.GetAsync(uri).Result;
            // This check puts the server's response body into an InvalidOperationException, so
            // callers see the server's own message instead of a bare status error. The two methods
            // below do the same.
            if (!response.IsSuccessStatusCode)
            {
                throw new InvalidOperationException(response.Content.ReadAsStringAsync().Result);
            }
            return response.Content.ReadAsAsync<WC_MembershipLevel>().Result;
        }

        public void ChangeProfileMembershipLevel(int profileId, int oldMembershipLevelId, int newMembershipLevelId)
        {
            var uri = $"Profile/{profileId}/MembershipLevel/{oldMembershipLevelId}/{newMembershipLevelId}";
            _webApiHelper.LogRequestIfNecessary(uri);
            // A PUT with no content: both membership level ids travel in the path, old before new.
            var response = HttpClient.PutAsync(uri, null).Result;
            if (!response.IsSuccessStatusCode)
            {
                throw new InvalidOperationException(response.Content.ReadAsStringAsync().Result);
            }
        }

        public double? GetAutoRevCalcAmount(int profileId, int arcId)
        {
            var uri = $"Profile/{profileId}/AutoRevCalc/{arcId}/Amount";
            _webApiHelper.LogRequestIfNecessary(uri);
            var response = HttpClient.GetAsync(uri).Result;
            if (!response.IsSuccessStatusCode)
            {
                throw new InvalidOperationException(response.Content.ReadAsStringAsync().Result);
            }
            // The result is nullable, so a JSON null body comes back as null rather than an error.
            return response.Content.ReadAsAsync<double?>().Result;
        }

        #endregion

        #region Reset Login Password for Portal Users

        public void SendPasswordResetEmail(string email)
        {
            string uri = "profiles/portal/credential/reset/request";
            _webApiHelper.LogRequestIfNecessary(uri);

            // The payload is an anonymous object serialized to JSON with websiteUrl and email
            // fields, and the response is not inspected.
            var response = HttpClient.PostAsJsonAsync(uri, new { websiteUrl = "", email = email }).Result;
        }

        #endregion
    }
}
