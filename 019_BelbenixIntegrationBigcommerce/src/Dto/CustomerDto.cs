using System;

namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// Mirrors the customer resource; snake_case names let Json.NET bind without attributes.
    /// </summary>
    public class CustomerDto
    {
        public int id { get; set; }
        public string company { get; set; }
        public string first_name { get; set; }
        public string last_name { get; set; }
        public string email { get; set; }
        public string phone { get; set; }
        public DateTime date_created { get; set; }
        public DateTime date_modified { get; set; }
        public decimal store_credit { get; set; }
        public string registration_ip_address { get; set; }
        public int customer_group_id { get; set; }
        public string notes { get; set; }
        public string tax_exempt_category { get; set; }
        public bool accepts_marketing { get; set; }
        /// <summary>
        /// Reference to the customer's address resource, read through SearchCustomerAddresses.
        /// </summary>
        public DetachedResourceDto addresses { get; set; }
    }
}
