using System;
using System.Collections.Generic;
using System.Linq;
using Belbenix.Integration.Bigcommerce.Dto;
using Belbenix.Integration.Bigcommerce.HttpClient;
using System.Reflection;
using System.Web;
using Newtonsoft.Json;

namespace Belbenix.Integration.Bigcommerce
{
    /// <summary>
    /// Wraps the store's v2 REST endpoints for one store; every URL is built from the store hash
    /// given at construction.
    /// </summary>
    public class BigcommerceApiClient : IBigcommerceApiClient
    {
        public const string API_BASE = "https://api.bigcommerce.com";

        /// <summary>
        /// Root the store URLs are built on: the BigcommerceApiBase appSetting when set, else
        /// API_BASE. Read when a client is constructed.
        /// </summary>
        public static string ApiBase { get; set; } =
            System.Configuration.ConfigurationManager.AppSettings["BigcommerceApiBase"] ?? API_BASE;
        IBigcommerceHttpClient _bigcommerceHttpClient;
        private readonly string _storeHash;
        private readonly string _clientId;
        private readonly string _authToken;

        /// <summary>
        /// Computed once per instance, so a client is bound to a single store for its lifetime.
        /// </summary>
        private readonly string _apiV2BasePath;

        /// <summary>
        /// The HTTP client keeps these headers and content types for every later request, so they
        /// are set once here instead of per call.
        /// </summary>
        private void InitializeHttpClient()
        {
            _bigcommerceHttpClient = new BigcommerceHttpClient();

            // AddHeader throws if the client id or token is null or whitespace, so a missing key
            // fails at construction rather than on the first request.
            _bigcommerceHttpClient.AddHeader("X-Auth-Client", _clientId);
            _bigcommerceHttpClient.AddHeader("X-Auth-Token", _authToken);
            _bigcommerceHttpClient.ContentType = "application/json";
            _bigcommerceHttpClient.Accept = "application/json";
        }

        public BigcommerceApiClient(IBigcommerceApiKeysProvider apiKeysProvider)
        {
            _clientId = apiKeysProvider.GetClientId();
            _authToken = apiKeysProvider.GetAuthToken();
            _storeHash = apiKeysProvider.GetStoreHash();

            _apiV2BasePath = $"{ApiBase}/stores/{_storeHash}/v2";


            InitializeHttpClient();
        }

        public BigcommerceApiClient(string clientId, string authToken, string storeHash)
        {
            _clientId = clientId;
            _authToken = authToken;
            _storeHash = storeHash;

            _apiV2BasePath = $"{ApiBase}/stores/{_storeHash}/v2";


            InitializeHttpClient();
        }

        #region Orders

        /// <summary>
        /// Retrieves an order
        /// </summary>
        /// <param name="id">The id of order to be retrieved</param>
        /// <returns>The order</returns>
        public OrderDto GetOrder(int id)
        {
            // A 404 leaves the response body empty, which deserializes to null; other HTTP errors
            // throw.
            var returnV = _bigcommerceHttpClient.Get<OrderDto>
                ($"{_apiV2BasePath}/orders/{id}");

            // Callers get an empty order rather than null, so a missing order must be detected by
            // its default field values.
            if (returnV == null)
            {
                // If order isn't found, return empty order object
                return new OrderDto();
            }

            // Items, shipping addresses and coupons are separate resources: each takes its own
            // request to the url the order carries, so one order costs four calls.
            returnV.orderProducts =
               _bigcommerceHttpClient.Get<IEnumerable<OrderProductDto>>(returnV.products.url);

            returnV.orderShippingAddress =
                _bigcommerceHttpClient.Get<IEnumerable<OrderShippingAddressDto>>(returnV.shipping_addresses.url);

            returnV.orderCoupons =
                _bigcommerceHttpClient.Get<IEnumerable<OrderCouponDto>>(returnV.coupons.url);
            
            return returnV;
        }

        #endregion

        #region Products

        /// <summary>
        /// Retrieves a subset of products from a product's collection resource,
        /// together with the count of all products matching the search.
        /// </summary>
        /// <param name="search">Search params to find products</param>
        /// <returns>Search results</returns>
        public SearchResultsDto<IEnumerable<ProductDto>> SearchProducts(ProductSearchDto search)
        {
            // Only non-empty properties become parameters, so with the default page=1 and limit=20
            // the string is never empty for these search types; the check still covers a null
            // search.
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }
            var products = _bigcommerceHttpClient.Get<IEnumerable<ProductDto>>($"{_apiV2BasePath}/products{queryString}")
                           ?? new List<ProductDto>();

            // The count is a second request with the same filters, so TotalCount and Result can
            // disagree if data changes between the two calls.
            int productCount = GetProductCount(search);

            return new SearchResultsDto<IEnumerable<ProductDto>>
            {
                TotalCount = productCount,
                Result = products
            };
        }

        public int GetProductCount(ProductSearchDto search)
        {
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }
            // The paging parameters are sent to the count endpoint as well, since the same query
            // string is reused.
            var productsCount = _bigcommerceHttpClient.Get<CountDto>($"{_apiV2BasePath}/products/count{queryString}");

            // A 404 or empty body yields zero rather than an error.
            if (productsCount == null)
            {
                return 0;
            }

            return productsCount.count;
        }

        #endregion

        #region Customers

        /// <summary>
        /// Retrieves a list of customers
        /// </summary>
        /// <param name="search">Search params to find customers</param>
        /// <returns>Search results</returns>
        public SearchResultsDto<IEnumerable<CustomerDto>> SearchCustomers(CustomerSearchDto search)
        {
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }

            var customers = _bigcommerceHttpClient.Get<IEnumerable<CustomerDto>>($"{_apiV2BasePath}/customers{queryString}")
                           ?? new List<CustomerDto>();

            int customerCount = GetCustomerCount(search);

            return new SearchResultsDto<IEnumerable<CustomerDto>>
            {
                TotalCount = customerCount,
                Result = customers
            };
        }

        /// <summary>
        /// Retrieves a count of customers. The count can reflect all customers, or a filtered subset.
        /// </summary>
        /// <param name="search">Search params to find customers</param>
        /// <returns></returns>
        public int GetCustomerCount(CustomerSearchDto search)
        {
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }

            var customerCount = _bigcommerceHttpClient.Get<CountDto>($"{_apiV2BasePath}/customers/count{queryString}");

            if (customerCount == null)
            {
                return 0;
            }

            return customerCount.count;
        }

        /// <summary>
        /// Retrieves a customer
        /// </summary>
        /// <param name="id">The id of customer to be retrieved</param>
        /// <returns>The customer</returns>
        public CustomerDto GetCustomer(int id)
        {
            // Returns null when the customer does not exist, unlike GetOrder.
            var customer = _bigcommerceHttpClient.Get<CustomerDto>($"{_apiV2BasePath}/customers/{id}");

            return customer;
        }

        /// <summary>
        /// Creates a customer
        /// </summary>
        /// <param name="customer">Customer to be created</param>
        /// <returns>Id of customer created</returns>
        public int CreateCustomer(CustomerDto customer)
        {
            // Round-tripping through JSON keeps only the properties both types share by name, so
            // fields absent from the writable type are not sent.
            if (customer == null) throw new ArgumentNullException(nameof(customer));

            // convert to writeable object to remove uncreateable fields (e.g. id)
            WritableCustomerDto writableCustomer = JsonConvert.DeserializeObject
                <WritableCustomerDto>(JsonConvert.SerializeObject(customer));

            // A failed request throws, so responseCustomer is only null if the body is empty, in
            // which case the next line throws.
            var responseCustomer = _bigcommerceHttpClient.Post<WritableCustomerDto, CustomerDto>(
                $"{_apiV2BasePath}/customers", writableCustomer);

            // The caller's object is given the new id, so it can be passed straight to
            // UpdateCustomer.
            customer.id = responseCustomer.id;
            return responseCustomer.id;
        }

        /// <summary>
        /// Updates a customer
        /// </summary>
        /// <param name="customer">Customer to be updated</param>
        public void UpdateCustomer(CustomerDto customer)
        {
            if (customer == null) throw new ArgumentNullException(nameof(customer));

            // convert to writeable object to remove uncreateable/unupdateble fields 
            // (e.g. id, date_created, date_modified, store_id)
            WritableCustomerDto writableCustomer = JsonConvert.DeserializeObject
                <WritableCustomerDto>(JsonConvert.SerializeObject(customer));

            // The id goes in the URL because the writable copy does not carry it; a customer with
            // no id set updates id 0.
            _bigcommerceHttpClient.Put<WritableCustomerDto, CustomerDto>(
                $"{_apiV2BasePath}/customers/{customer.id}", writableCustomer);
        }

        #endregion

        #region Customer Address

        /// <summary>
        /// Gets a list of customer addresses
        /// </summary>
        /// <param name="customerId">Customer owning the addresses</param>
        /// <param name="search">search params to find addresses</param>
        /// <returns></returns>
        public SearchResultsDto<IEnumerable<CustomerAddressDto>> SearchCustomerAddresses(int customerId, 
            CustomerAddressSearchDto search)
        {
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }

            // The customer id goes only in the path; the search object filters within that
            // customer's addresses.
            var addresses = _bigcommerceHttpClient.Get<IEnumerable<CustomerAddressDto>>(
                    $"{_apiV2BasePath}/customers/{customerId}/addresses{queryString}")
                               ?? new List<CustomerAddressDto>();

            int addressCount = GetCustomerAddressCount(customerId, search);

            return new SearchResultsDto<IEnumerable<CustomerAddressDto>>
            {
                TotalCount = addressCount,
                Result = addresses
            };

        }

        /// <summary>
        /// Retrieves a count of customer addresses
        /// </summary>
        /// <param name="customerId">Customer owning the addresses</param>
        /// <param name="search">search params to find addresses</param>
        /// <returns></returns>
        public int GetCustomerAddressCount(int customerId, CustomerAddressSearchDto search)
        {
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }

            var count = _bigcommerceHttpClient.Get<CountDto>($"{_apiV2BasePath}/customers/{customerId}/addresses/count{queryString}");

            if (count == null)
            {
                return 0;
            }

            return count.count;
        }

        /// <summary>
        /// Gets a customer address
        /// </summary>
        /// <param name="customerId">Customer owning the addresses</param>
        /// <param name="id">Id of address to get</param>
        /// <returns></returns>
        public CustomerAddressDto GetCustomerAddress(int customerId, int id)
        {
            return _bigcommerceHttpClient.Get<CustomerAddressDto>(
                $"{_apiV2BasePath}/customers/{customerId}/addresses/{id}");
        }

        /// <summary>
        /// Creates a customer address
        /// </summary>
        /// <param name="customerAddress">The address to be created</param>
        /// <returns>Id of the address created</returns>
        public int CreateCustomerAddress(CustomerAddressDto customerAddress)
        {
            if (customerAddress == null) throw new ArgumentNullException(nameof(customerAddress));

            // convert to writeable object to remove uncreateable/unupdateble fields 
            // (e.g. id, date_created, date_modified, store_id)
            WritableCustomerAddressDto writableCustomerAddress = JsonConvert.DeserializeObject
                <WritableCustomerAddressDto>(JsonConvert.SerializeObject(customerAddress));

            // customer_id on the address picks the owning customer and must be set before
            // creating.
            var responseCustomerAddress = _bigcommerceHttpClient.Post<WritableCustomerAddressDto, CustomerAddressDto>(
                $"{_apiV2BasePath}/customers/{customerAddress.customer_id}/addresses", writableCustomerAddress);

            // The new id is written back so the same object can later be passed to
            // UpdateCustomerAddress.
            customerAddress.id = responseCustomerAddress.id;
            return responseCustomerAddress.id;
        }

        /// <summary>
        /// Updates a customer's address
        /// </summary>
        /// <param name="customerAddress"></param>
        public void UpdateCustomerAddress(CustomerAddressDto customerAddress)
        {
            if (customerAddress == null) throw new ArgumentNullException(nameof(customerAddress));

            // convert to writeable object to remove uncreateable/unupdateble fields 
            // (e.g. id, date_created, date_modified, store_id)
            WritableCustomerAddressDto writableCustomerAddress = JsonConvert.DeserializeObject
                <WritableCustomerAddressDto>(JsonConvert.SerializeObject(customerAddress));

            // Both customer_id and id must be set, as together they form the address URL.
            _bigcommerceHttpClient.Put<WritableCustomerAddressDto, CustomerAddressDto>(
                $"{_apiV2BasePath}/customers/{customerAddress.customer_id}/addresses/{customerAddress.id}", 
                writableCustomerAddress);
        }

        #endregion

        #region Customer Groups

        /// <summary>
        /// Searches customer groups
        /// </summary>
        /// <param name="search">Search params to find customers</param>
        /// <returns>Search results</returns>
        public SearchResultsDto<IEnumerable<CustomerGroupDto>> SearchCustomerGroups(CustomerGroupSearchDto search)
        {
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }

            var customers = _bigcommerceHttpClient.Get<IEnumerable<CustomerGroupDto>>($"{_apiV2BasePath}/customer_groups{queryString}")
                           ?? new List<CustomerGroupDto>();

            // The count request reuses the group filters, including paging.
            int customerCount = GetCustomerGroupCount(search);

            return new SearchResultsDto<IEnumerable<CustomerGroupDto>>
            {
                TotalCount = customerCount,
                Result = customers
            };
        }

        /// <summary>
        /// Retrieves a count of customer groups
        /// </summary>
        /// <param name="search">Search params to find customers</param>
        /// <returns></returns>
        public int GetCustomerGroupCount(CustomerGroupSearchDto search)
        {
            var queryString = GetAsQueryString(search);
            if (!string.IsNullOrWhiteSpace(queryString))
            {
                queryString = "?" + queryString;
            }

            var customerCount = _bigcommerceHttpClient.Get<CountDto>($"{_apiV2BasePath}/customer_groups/count{queryString}");

            if (customerCount == null)
            {
                return 0;
            }

            return customerCount.count;
        }

        #endregion

        #region Webhooks

        /// <summary>
        /// Lists webhooks
        /// </summary>
        /// <returns>List of webhooks</returns>
        public IEnumerable<WebhookDto> ListWebhooks()
        {
            // Returns null rather than an empty list when the store has no hooks or replies 404.
            var returnV = _bigcommerceHttpClient.Get<IEnumerable<WebhookDto>>($"{_apiV2BasePath}/hooks");

            return returnV;
        }

        /// <summary>
        /// Gets a webhook
        /// </summary>
        /// <param name="id">Id of the webhook to be retrieved</param>
        /// <returns>The webhook</returns>
        public WebhookDto GetWebhook(int id)
        {
            var returnV = _bigcommerceHttpClient.Get<WebhookDto>
                ($"{_apiV2BasePath}/hooks/{id}");

            return returnV;
        }

        /// <summary>
        /// Creates a webhook
        /// </summary>
        /// <param name="Webhook">Webhook to be created</param>
        /// <returns>created webhook</returns>
        public WebhookDto CreateWebhook(WebhookDto Webhook)
        {
            if (Webhook == null) { throw new ArgumentNullException(nameof(Webhook)); }

            var returnV = _bigcommerceHttpClient.Post<WebhookDto, WebhookDto>($"{_apiV2BasePath}/hooks", Webhook);
            return returnV;
        }

        /// <summary>
        /// Updates a webhook
        /// </summary>
        /// <param name="Webhook">Webhook to be updated</param>
        /// <returns>Updated webhook</returns>
        public WebhookDto UpdateWebhook(WebhookDto Webhook)
        {
            if (Webhook == null) throw new ArgumentNullException(nameof(Webhook));

            // The whole webhook, id included, is sent as the body; the id also selects the URL.
            return _bigcommerceHttpClient.Put<WebhookDto, WebhookDto>($"{_apiV2BasePath}/hooks/{Webhook.id}", Webhook);
        }

        /// <summary>
        /// Deletes a webhook
        /// </summary>
        /// <param name="id">Id of the webhook to be deleted</param>
        public void DeleteWebhook(int id)
        {
            // Deleting a hook that does not exist returns quietly, since 404 is not raised.
            _bigcommerceHttpClient.Delete($"{_apiV2BasePath}/hooks/{id}");
        }

        #endregion

        #region Utility

        /// <summary>
        /// Turns each public property with a non-blank value into name=value, URL-encoding the
        /// value; for example page=1, limit=20, name "A B" gives
        /// "page=1&amp;limit=20&amp;name=A+B".
        /// </summary>
        string GetAsQueryString<T>(T theObject) where T : new()
        {
            if (theObject == null)
            {
                return "";
            }

            // Property names are used as they stand, so DTO property names must match the API's
            // parameter names.
            IEnumerable<string> paramStrings =
                from property in theObject.GetType().GetProperties()
                where property.GetValue(theObject, null) != null
                where property.GetValue(theObject, null).ToString().Trim() != ""
                select
                    property.Name + "=" + HttpUtility.UrlEncode(property.GetValue(theObject, null).ToString());

            return string.Join("&", paramStrings.ToArray());
        }

        #endregion
    }
}
