/*
 * Tests that the Web API clients find the server through the environment configuration and then
 * round-trip data through it. Each test gets a fresh instance, so the constructor writes a
 * temporary configuration file pointing at a new WebApiStandIn and publishes its path in
 * WC_ENVIRONMENT_CONFIG. After that, any WebAPIClient built in a test reads its URLs from that
 * file. Dispose then clears the variable, deletes the file and shuts the server down.
 */
using System;
using System.IO;
using System.Linq;
using SyvaLio;
using TeltaTia;
using WebApi;
using Xunit;

namespace CsTests.SyvaLio
{
    /// <summary>
    /// The Web API clients as the screens use them: a WebAPIClient whose base URL and token come
    /// from the environment configuration, against the Web API stand-in on this machine.
    /// </summary>
    public class WebAPIClientTests : IDisposable
    {
        readonly WebApiStandIn _api = new WebApiStandIn();
        readonly string _configFile = Path.GetTempFileName();

        public WebAPIClientTests()
        {
            // WebApiUrl keeps BaseUrl as given, while BelbenixAuthUrl has any trailing slash
            // trimmed off.
            File.WriteAllText(_configFile, "{ \"WebApiUrl\": \"" + _api.BaseUrl + "\", \"BelbenixAuthUrl\": \"" + _api.BaseUrl.TrimEnd('/') + "\" }");
            // The variable is process-wide, so it must be set before any WebAPIClient is
            // constructed.
            Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", _configFile);
        }

        public void Dispose()
        {
            Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", null);
            File.Delete(_configFile);
            _api.Dispose();
        }

        [Fact]
        public void ProfileRelationRoles_InsertedRoleIsReadBack()
        {
            using (var api = new WebAPIClient())
            {
                // The returned id is the only link to the new row, because the role list that is
                // read back is unordered.
                int id = api.ProfileRelations.InsertProfileRelationRole(new WC_ProfileRelationRole { Role = "Board Member" });

                var roles = api.ProfileRelations.GetAllProfileRelationRoles().ToList();

                // Single fails if the id matches no role or several roles, so the test also proves
                // the id is unique.
                Assert.Equal("Board Member", roles.Single(r => r.ID == id).Role);
            }
        }

        [Fact]
        public void ProfileTypes_EntityClientPostsAndGetsOnItsRoute()
        {
            using (var api = new WebAPIClient())
            {
                int id = api.ProfileTypes.Post(new WelviNo.WC_ProfileType { Name = "Affiliate", Description = "Affiliate members" });

                var profileType = api.ProfileTypes.Get(id);

                Assert.Equal("Affiliate", profileType.Name);
            }
        }

        [Fact]
        public void ProfileCertifications_SavedAsTheCertificationsTabSavesThemAreListedForTheProfile()
        {
            using (var api = new WebAPIClient())
            {
                // SaveProfileCertification: a new certification is posted (plural route), an edited one put (singular route).
                var cert = new WC_ProfileCertificationType { CertificationTypeID = 3, ProfileId = 42, CertificationNumber = "C-100" };
                // The id from Post is written back into the object, so the later Put addresses the
                // same record.
                cert.ProfileCertificationTypeID = api.ProfileCertificationTypes.Post(cert);
                // A certification for another profile makes the ProfileId filter below actually
                // exclude something.
                api.ProfileCertificationTypes.Post(new WC_ProfileCertificationType { CertificationTypeID = 4, ProfileId = 77 });
                cert.CertificationNumber = "C-101";
                api.ProfileCertificationTypes.Put(cert.ProfileCertificationTypeID, cert);

                // The tab's Reload: the search on the plural route, then the profile's own.
                var listed = api.ProfileCertificationTypes.Get().Where(pc => pc.ProfileId == 42).ToList();

                // Single proves the Put edited the record in place, since a second row for profile
                // 42 would fail here.
                Assert.Equal(cert.ProfileCertificationTypeID, listed.Single().ProfileCertificationTypeID);
                Assert.Equal("C-101", listed.Single().CertificationNumber);
            }
        }

        [Fact]
        public void MissingEntity_ThrowsTheServiceErrorFromTheHeader()
        {
            using (var api = new WebAPIClient())
            {
                // Assert.Throws needs the exact type Exception, not a subclass.
                var ex = Assert.Throws<Exception>(() => api.ProfileRelations.GetProfileRelationRole(42));

                Assert.StartsWith("No entity 42 at ProfileRelations/Roles.", ex.Message);
                // The message ends with the full request URL, here BaseUrl followed by
                // "ProfileRelations/Roles/42".
                Assert.Contains("[Request URL: " + _api.BaseUrl + "ProfileRelations/Roles/42]", ex.Message);
            }
        }
    }
}
