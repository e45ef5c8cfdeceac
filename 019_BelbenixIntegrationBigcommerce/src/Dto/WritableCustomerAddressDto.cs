namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// The address fields the store accepts on create and update; id, customer_id (both in the
    /// URL) and country_iso2 (derived by the store) are left out.
    /// </summary>
    public class WritableCustomerAddressDto
    {
        public string first_name { get; set; }
        public string last_name { get; set; }
        public string company { get; set; }
        public string street_1 { get; set; }
        public string street_2 { get; set; }
        public string city { get; set; }
        public string state { get; set; }
        public string zip { get; set; }
        public string country { get; set; }
        public string phone { get; set; }
        public string address_type { get; set; }
    }
}
