namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// The order's billing address, carried inside the order itself.
    /// </summary>
    public class BillingAddressDto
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
        public string country_iso2 { get; set; }
        public string phone { get; set; }
        public string email { get; set; }
    }
}
