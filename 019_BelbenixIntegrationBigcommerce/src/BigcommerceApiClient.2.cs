/*
 * Declares the contracts the store integration works through: one client interface for reading
 * orders, searching and counting products, customers, customer addresses and customer groups,
 * creating and updating customers and addresses, and managing webhooks, plus a provider interface
 * that supplies the store credentials. The search methods return a SearchResultsDto that pairs a
 * sequence of DTOs with a total count. Separate count methods take the same search DTO.
 */
using Newtonsoft.Json;
using Belbenix.Integration.Bigcommerce.Dto;
using Belbenix.Integration.Bigcommerce.HttpClient;

namespace Belbenix.Integration.Bigcommerce
{
    public interface IBigcommerceApiClient
    {
        OrderDto GetOrder(int id);

        SearchResultsDto<System.Collections.Generic.IEnumerable<ProductDto>> SearchProducts(ProductSearchDto search);
        int GetProductCount(ProductSearchDto search);

        SearchResultsDto<System.Collections.Generic.IEnumerable<CustomerDto>> SearchCustomers(CustomerSearchDto search);
        int GetCustomerCount(CustomerSearchDto search);
        CustomerDto GetCustomer(int id);
        /// <summary>
        /// Creating a customer returns an int, while UpdateCustomer takes the whole DTO and returns
        /// nothing.
        /// </summary>
        int CreateCustomer(CustomerDto customer);
        void UpdateCustomer(CustomerDto customer);

        SearchResultsDto<System.Collections.Generic.IEnumerable<CustomerAddressDto>> SearchCustomerAddresses(int customerId,
            CustomerAddressSearchDto search);

        int GetCustomerAddressCount(int customerId, CustomerAddressSearchDto search);
        /// <summary>
        /// Reads take both the customer id and the address id, but create and update take only the
        /// address DTO.
        /// </summary>
        CustomerAddressDto GetCustomerAddress(int customerId, int id);
        int CreateCustomerAddress(CustomerAddressDto customerAddress);
        void UpdateCustomerAddress(CustomerAddressDto customerAddress);

        SearchResultsDto<System.Collections.Generic.IEnumerable<CustomerGroupDto>> SearchCustomerGroups(
            CustomerGroupSearchDto search);

        int GetCustomerGroupCount(CustomerGroupSearchDto search);

        System.Collections.Generic.IEnumerable<WebhookDto> ListWebhooks();
        WebhookDto GetWebhook(int id);
        /// <summary>
        /// Unlike the customer methods, the webhook create and update methods return a WebhookDto
        /// rather than an id.
        /// </summary>
        WebhookDto CreateWebhook(WebhookDto Webhook);
        WebhookDto UpdateWebhook(WebhookDto Webhook);
        void DeleteWebhook(int id);
    }

    public interface IBigcommerceApiKeysProvider
    {
        string GetAuthToken();
        string GetStoreHash();
        string GetClientId();
        string GetClientSecret();
    }
}
