/*
 * Holds one shipping destination of an order: the recipient and address fields, item counts,
 * shipping method, and the shipping and handling charges. Charges are decimal amounts with tax
 * class ids. order_id links the address back to its OrderDto.
 */
namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class OrderShippingAddressDto
    {
        public int id { get; set; }
        public int order_id { get; set; }
        public string first_name { get; set; }
        public string last_name { get; set; }
        public string company { get; set; }
        public string street_1 { get; set; }
        public string street_2 { get; set; }
        public string city { get; set; }
        public string zip { get; set; }
        public string country { get; set; }
        public string country_iso2 { get; set; }
        public string state { get; set; }
        public string email { get; set; }
        public string phone { get; set; }
        /// <summary>
        /// These counts apply to this address only, so an order with several addresses splits its
        /// items across them.
        /// </summary>
        public int items_total { get; set; }
        public int items_shipped { get; set; }
        public string shipping_method { get; set; }
        public decimal base_cost { get; set; }
        public decimal cost_ex_tax { get; set; }
        public decimal cost_inc_tax { get; set; }
        public decimal cost_tax { get; set; }
        public int cost_tax_class_id { get; set; }
        public decimal base_handling_cost { get; set; }
        public decimal handling_cost_ex_tax { get; set; }
        public decimal handling_cost_inc_tax { get; set; }
        public decimal handling_cost_tax { get; set; }
        public int handling_cost_tax_class_id { get; set; }
        /// <summary>
        /// shipping_zone_id is a non-nullable int and defaults to 0 when missing.
        /// </summary>
        public int shipping_zone_id { get; set; }
        public string shipping_zone_name { get; set; }
    }
}
