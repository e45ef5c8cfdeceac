/*
 * Holds one order as a flat set of snake_case properties whose names match the JSON keys, so no
 * mapping attributes are needed. Money fields are decimal and usually come in ex_tax, inc_tax and
 * tax sets, but the class only stores these values and never checks or works out how they relate.
 * Each of the three DetachedResourceDto properties has a matching typed collection for products,
 * shipping addresses and coupons. The constructor sets those collections to empty lists.
 */
using System;
using System.Collections.Generic;

namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class OrderDto
    {
        public int id { get; set; }
        public int customer_id { get; set; }
        /// <summary>
        /// The created and modified dates are non-nullable, so if the source omits them they stay
        /// at DateTime.MinValue.
        /// </summary>
        public DateTime date_created { get; set; }
        public DateTime date_modified { get; set; }
        /// <summary>
        /// date_shipped is nullable, so an unshipped order can carry null instead of a default
        /// date.
        /// </summary>
        public DateTime? date_shipped { get; set; }
        public int status_id { get; set; }
        public string status { get; set; }
        public decimal subtotal_ex_tax { get; set; }
        public decimal subtotal_inc_tax { get; set; }
        public decimal subtotal_tax { get; set; }
        public decimal base_shipping_cost { get; set; }
        public decimal shipping_cost_ex_tax { get; set; }
        public decimal shipping_cost_inc_tax { get; set; }
        public decimal shipping_cost_tax { get; set; }
        public int shipping_cost_tax_class_id { get; set; }
        public decimal base_handling_cost { get; set; }
        public decimal handling_cost_ex_tax { get; set; }
        public decimal handling_cost_inc_tax { get; set; }
        public decimal handling_cost_tax { get; set; }
        public int handling_cost_tax_class_id { get; set; }
        public decimal base_wrapping_cost { get; set; }
        public decimal wrapping_cost_ex_tax { get; set; }
        public decimal wrapping_cost_inc_tax { get; set; }
        public decimal wrapping_cost_tax { get; set; }
        public int wrapping_cost_tax_class_id { get; set; }
        public decimal total_ex_tax { get; set; }
        public decimal total_inc_tax { get; set; }
        public decimal total_tax { get; set; }
        /// <summary>
        /// items_total and items_shipped are plain counters here, and nothing keeps items_shipped
        /// at or below items_total.
        /// </summary>
        public int items_total { get; set; }
        public int items_shipped { get; set; }
        public string payment_method { get; set; }
        public string payment_provider_id { get; set; }
        public string payment_status { get; set; }
        public decimal refunded_amount { get; set; }
        public bool order_is_digital { get; set; }
        public decimal store_credit_amount { get; set; }
        public decimal gift_certificate_amount { get; set; }
        public string ip_address { get; set; }
        public string geoip_country { get; set; }
        public string geoip_country_iso2 { get; set; }
        public int currency_id { get; set; }
        public string currency_code { get; set; }
        public decimal currency_exchange_rate { get; set; }
        public int default_currency_id { get; set; }
        public string default_currency_code { get; set; }
        public string staff_notes { get; set; }
        public string customer_message { get; set; }
        public decimal discount_amount { get; set; }
        public decimal coupon_discount { get; set; }
        public int shipping_address_count { get; set; }
        public bool is_deleted { get; set; }
        public string ebay_order_id { get; set; }
        public BillingAddressDto billing_address { get; set; }
        public string order_source { get; set; }
        public string external_source { get; set; }
        /// <summary>
        /// These three properties are of type DetachedResourceDto, separate from the typed
        /// orderProducts, orderShippingAddress and orderCoupons collections declared below.
        /// </summary>
        public DetachedResourceDto products { get; set; }
        public DetachedResourceDto shipping_addresses { get; set; }
        public DetachedResourceDto coupons { get; set; }

        /// <summary>
        /// These camelCase collections are a separate place for the order's line items, addresses
        /// and coupons.
        /// </summary>
        public IEnumerable<OrderProductDto> orderProducts { get; set; }
        public IEnumerable<OrderShippingAddressDto> orderShippingAddress { get; set; }
        public IEnumerable<OrderCouponDto> orderCoupons { get; set; }

        /// <summary>
        /// Setting each collection to an empty list lets callers enumerate them without a null
        /// check, unless something later assigns null to them.
        /// </summary>
        public OrderDto()
        {
            orderProducts = new List<OrderProductDto>();
            orderShippingAddress = new List<OrderShippingAddressDto>();
            orderCoupons = new List<OrderCouponDto>();
        }
    }
}
