using System;
using System.Net.Http;
using SyvaLio.Arb;
using SyvaLio.Integration.VoterVoice;
using SyvaLio.Integration.Weebly;
using SyvaLio.Notification;
using SyvaLio.UserAuth;
using SyvaLio.Vertical.HBA;

namespace SyvaLio
{
    /// <summary>
    /// Hands out the Web API clients. The entity clients share this instance's HttpClient; the
    /// other clients build their own on first use. Each client is made once per instance.
    /// </summary>
    public class WebAPIClient : IDisposable
    {
        private HttpClient mobj_httpClient;
        private ProfileClient mobj_profiles;
        private ProfileTypeClient mobj_profileTypes;
        private InformzClient mobj_informz;
        private MembershipLevelClient mobj_membershipLevels;
        private CertificationActivityClient mobj_certificationActivities;
        private ProfileCertificationTypeClient mobj_profileCertificationTypes;
        private ExceptionLogger.ExceptionLoggerClient mobj_exceptionLogger;
        private WC_QuickBooksOnline mobj_quickBooksOnline;
        private WC_ArbClient mobj_arb;
        private HbaClient mobj_hbaProfile;
        private ListingClient mobj_listingClient;
        private Profile.Membership mobj_membership;
        private NotificationClient mobj_notificationClient;
        private WC_OptionalRevenueItemsClient mobj_optionalRevenueItems;
        private WC_ProfileRelationClient mobj_profileRelations;
        private Revenue.WC_RevenueClient mobj_revenue;
        private UserAuthClient mobj_userAuthClient;
        private VoterVoiceClient mobj_voterVoice;
        private WeeblyClient mobj_weeblyClient;

        public HttpClient HttpClient
        {
            get { return mobj_httpClient ?? (mobj_httpClient = WC_WebServiceClient.CreateHttpClient()); }
        }

        public ProfileClient Profiles { get { return mobj_profiles ?? (mobj_profiles = new ProfileClient(HttpClient)); } }
        public ProfileTypeClient ProfileTypes { get { return mobj_profileTypes ?? (mobj_profileTypes = new ProfileTypeClient(HttpClient)); } }
        public InformzClient Informz { get { return mobj_informz ?? (mobj_informz = new InformzClient(HttpClient)); } }
        public MembershipLevelClient MembershipLevels { get { return mobj_membershipLevels ?? (mobj_membershipLevels = new MembershipLevelClient(HttpClient)); } }
        public CertificationActivityClient CertificationActivities { get { return mobj_certificationActivities ?? (mobj_certificationActivities = new CertificationActivityClient(HttpClient)); } }
        public ProfileCertificationTypeClient ProfileCertificationTypes { get { return mobj_profileCertificationTypes ?? (mobj_profileCertificationTypes = new ProfileCertificationTypeClient(HttpClient)); } }
        public ExceptionLogger.ExceptionLoggerClient ExceptionLogger { get { return mobj_exceptionLogger ?? (mobj_exceptionLogger = new ExceptionLogger.ExceptionLoggerClient(HttpClient)); } }
        public WC_QuickBooksOnline QuickBooksOnline { get { return mobj_quickBooksOnline ?? (mobj_quickBooksOnline = new WC_QuickBooksOnline(HttpClient)); } }
        public WC_ArbClient Arb { get { return mobj_arb ?? (mobj_arb = new WC_ArbClient()); } }
        public HbaClient HbaProfile { get { return mobj_hbaProfile ?? (mobj_hbaProfile = new HbaClient()); } }
        public ListingClient ListingClient { get { return mobj_listingClient ?? (mobj_listingClient = new ListingClient()); } }
        public Profile.Membership Membership { get { return mobj_membership ?? (mobj_membership = new Profile.Membership()); } }
        public NotificationClient NotificationClient { get { return mobj_notificationClient ?? (mobj_notificationClient = new NotificationClient()); } }
        public WC_OptionalRevenueItemsClient OptionalRevenueItems { get { return mobj_optionalRevenueItems ?? (mobj_optionalRevenueItems = new WC_OptionalRevenueItemsClient()); } }
        public WC_ProfileRelationClient ProfileRelations { get { return mobj_profileRelations ?? (mobj_profileRelations = new WC_ProfileRelationClient()); } }
        public Revenue.WC_RevenueClient Revenue { get { return mobj_revenue ?? (mobj_revenue = new Revenue.WC_RevenueClient(HttpClient)); } }
        public UserAuthClient UserAuthClient { get { return mobj_userAuthClient ?? (mobj_userAuthClient = new UserAuthClient()); } }
        public VoterVoiceClient VoterVoice { get { return mobj_voterVoice ?? (mobj_voterVoice = new VoterVoiceClient()); } }
        public WeeblyClient WeeblyClient { get { return mobj_weeblyClient ?? (mobj_weeblyClient = new WeeblyClient()); } }

        public void Dispose()
        {
            if (mobj_httpClient != null) mobj_httpClient.Dispose();
            mobj_httpClient = null;
        }
    }
}
