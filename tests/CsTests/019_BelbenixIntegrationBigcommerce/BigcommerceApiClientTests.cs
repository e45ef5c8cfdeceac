/*
 * Tests the paging, filtering and authentication of the Bigcommerce customer-group search against
 * a StoreStandIn. The store is seeded with three groups, and only group 1 is the default.
 */
using System.Linq;
using System.Net;
using Belbenix.Integration.Bigcommerce;
using Belbenix.Integration.Bigcommerce.Dto;
using BigcommerceStore;
using Xunit;

namespace CsTests.BelbenixIntegrationBigcommerce
{
    public class BigcommerceApiClientTests : System.IDisposable
    {
        readonly StoreStandIn _store = new StoreStandIn { StoreHash = "abc123", ClientId = "client-1", AuthToken = "token-1" };

        public BigcommerceApiClientTests()
        {
            _store.Groups.Add(new StoreStandIn.Group { id = 1, name = "Retail", is_default = true });
            _store.Groups.Add(new StoreStandIn.Group { id = 2, name = "Members" });
            _store.Groups.Add(new StoreStandIn.Group { id = 3, name = "Wholesale" });
            // ApiBase is static, so every client built afterwards targets this instance's store.
            BigcommerceApiClient.ApiBase = _store.BaseUrl;
        }

        public void Dispose() => _store.Dispose();

        [Fact]
        public void SearchCustomerGroups_ReturnsOnePageAndTheFullCount()
        {
            var client = new BigcommerceApiClient("client-1", "token-1", "abc123");

            // With limit 2, page 1 holds Retail and Members and page 2 holds only Wholesale.
            // TotalCount still reports all three groups.
            var results = client.SearchCustomerGroups(new CustomerGroupSearchDto { limit = 2, page = 2 });

            Assert.Equal(3, results.TotalCount);
            Assert.Equal(new[] { "Wholesale" }, results.Result.Select(g => g.name));
        }

        [Fact]
        public void SearchCustomerGroups_FalseFilterIsSentAndApplied()
        {
            var client = new BigcommerceApiClient("client-1", "token-1", "abc123");

            // A false filter must be sent explicitly, not dropped as a default value. It excludes
            // only group 1, so both the page and the count become 2.
            var results = client.SearchCustomerGroups(new CustomerGroupSearchDto { is_default = false });

            Assert.Equal(new[] { 2, 3 }, results.Result.Select(g => g.id));
            Assert.Equal(2, results.TotalCount);
        }

        [Fact]
        public void SearchCustomerGroups_RefusedTokenThrows()
        {
            var client = new BigcommerceApiClient("client-1", "wrong-token", "abc123");

            // The refused token surfaces as a WebException whose response carries the status.
            var ex = Assert.Throws<WebException>(() => client.SearchCustomerGroups(new CustomerGroupSearchDto()));
            Assert.Equal(HttpStatusCode.Unauthorized, ((HttpWebResponse)ex.Response).StatusCode);
        }
    }
}
