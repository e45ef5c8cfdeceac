/*
 * Holds one line item of an order, with snake_case properties that match its JSON keys. order_id
 * and order_address_id link it to its order and to one shipping address. Prices, totals, cost
 * prices and wrapping costs are decimal, stored as given with no arithmetic between them. The
 * optional values use nullable types, and every other number defaults to zero when it is missing.
 */
using System;

namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class OrderProductDto
    {
        public int id { get; set; }
        public int order_id { get; set; }
        public int product_id { get; set; }
        /// <summary>
        /// order_address_id can be matched against OrderShippingAddressDto.id to group items by
        /// destination.
        /// </summary>
        public int order_address_id { get; set; }
        public string name { get; set; }
        public string sku { get; set; }
        public string type { get; set; }
        public decimal base_price { get; set; }
        public decimal price_ex_tax { get; set; }
        public decimal price_inc_tax { get; set; }
        public decimal price_tax { get; set; }
        public decimal base_total { get; set; }
        public decimal total_ex_tax { get; set; }
        public decimal total_inc_tax { get; set; }
        public decimal total_tax { get; set; }
        public decimal weight { get; set; }
        public int quantity { get; set; }
        public decimal base_cost_price { get; set; }
        public decimal cost_price_inc_tax { get; set; }
        public decimal cost_price_ex_tax { get; set; }
        public decimal cost_price_tax { get; set; }
        public bool is_refunded { get; set; }
        public decimal refund_amount { get; set; }
        /// <summary>
        /// return_id is a non-nullable int, so an item with no return reads as 0, not null.
        /// </summary>
        public int return_id { get; set; }
        public string wrapping_name { get; set; }
        public decimal base_wrapping_cost { get; set; }
        public decimal wrapping_cost_ex_tax { get; set; }
        public decimal wrapping_cost_inc_tax { get; set; }
        public decimal wrapping_cost_tax { get; set; }
        public string wrapping_message { get; set; }
        public int quantity_shipped { get; set; }
        public string event_name { get; set; }
        /// <summary>
        /// event_date is nullable because the line item may have no event date.
        /// </summary>
        public DateTime? event_date { get; set; }
        public decimal fixed_shipping_cost { get; set; }
        public string ebay_item_id { get; set; }
        public string ebay_transaction_id { get; set; }
        public int option_set_id { get; set; }
        /// <summary>
        /// parent_order_product_id is nullable, so it can be left empty when a line item has no
        /// parent. is_bundled_product sits next to it.
        /// </summary>
        public int? parent_order_product_id { get; set; }
        public bool is_bundled_product { get; set; }
        public string bin_picking_number { get; set; }
    }
}
