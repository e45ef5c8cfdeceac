namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// One address of a customer; customer_id and id together form the address URL.
    /// </summary>
    public class CustomerAddressDto
    {
        public int id { get; set; }
        public int customer_id { get; set; }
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
        public string address_type { get; set; }
    }
}
