namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// The customer fields the store accepts on create and update; id, dates and the address
    /// reference are left out so they are never sent.
    /// </summary>
    public class WritableCustomerDto
    {
        public string company { get; set; }
        public string first_name { get; set; }
        public string last_name { get; set; }
        public string email { get; set; }
        public string phone { get; set; }
        public decimal store_credit { get; set; }
        public string registration_ip_address { get; set; }
        public int customer_group_id { get; set; }
        public string notes { get; set; }
        public string tax_exempt_category { get; set; }
        public bool accepts_marketing { get; set; }
    }
}
