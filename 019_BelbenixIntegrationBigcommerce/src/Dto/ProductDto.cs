/*
 * Holds one catalog product as snake_case properties that match the JSON keys, and is the element
 * type that SearchProducts returns. It mixes scalar catalog fields (pricing, inventory,
 * dimensions, SEO and open graph text, accounting codes, preorder and event settings) with
 * DetachedResourceDto properties for related resources such as images, SKUs and options. Unlike
 * OrderDto, it has no constructor, so categories and every DetachedResourceDto property stay null
 * until a value is assigned. Non-nullable numbers and dates fall back to zero or DateTime.MinValue
 * when missing. Only the optional dates use nullable DateTime.
 */
using System;
using System.Collections.Generic;

namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class ProductDto
    {
        public int id { get; set; }
        /// <summary>
        /// keyword_filter also appears on ProductSearchDto, where it is a search criterion.
        /// </summary>
        public string keyword_filter { get; set; }
        public string name { get; set; }
        public string type { get; set; }
        public string sku { get; set; }
        public string description { get; set; }
        public string search_keywords { get; set; }
        public string availability_description { get; set; }
        /// <summary>
        /// The price fields are independent decimals. The class does not compute calculated_price
        /// from price or sale_price.
        /// </summary>
        public decimal price { get; set; }
        public decimal cost_price { get; set; }
        public decimal retail_price { get; set; }
        public decimal sale_price { get; set; }
        public decimal calculated_price { get; set; }
        public int sort_order { get; set; }
        public bool is_visible { get; set; }
        public bool is_featured { get; set; }
        public string related_products { get; set; }
        /// <summary>
        /// Inventory counts are plain ints, and nothing here relates inventory_level to
        /// inventory_warning_level or to inventory_tracking.
        /// </summary>
        public int inventory_level { get; set; }
        public int inventory_warning_level { get; set; }
        public string warranty { get; set; }
        public decimal weight { get; set; }
        public decimal width { get; set; }
        public decimal height { get; set; }
        public decimal depth { get; set; }
        public decimal fixed_cost_shipping_price { get; set; }
        public bool is_free_shipping { get; set; }
        public string inventory_tracking { get; set; }
        public int rating_total { get; set; }
        public int rating_count { get; set; }
        public int total_sold { get; set; }
        public DateTime date_created { get; set; }
        public int brand_id { get; set; }
        public int view_count { get; set; }
        public string page_title { get; set; }
        public string meta_keywords { get; set; }
        public string meta_description { get; set; }
        public string layout_file { get; set; }
        public bool is_price_hidden { get; set; }
        public string price_hidden_label { get; set; }
        /// <summary>
        /// categories holds numeric category ids and has no default value, so it can be null.
        /// </summary>
        public IEnumerable<int> categories { get; set; }
        public DateTime date_modified { get; set; }
        public string event_date_field_name { get; set; }
        public string event_date_type { get; set; }
        /// <summary>
        /// The event window and preorder release dates are nullable, so products without them can
        /// leave them empty rather than hold a default date.
        /// </summary>
        public DateTime? event_date_start { get; set; }
        public DateTime? event_date_end { get; set; }
        public string myob_asset_account { get; set; }
        public string myob_income_account { get; set; }
        public string myob_expense_account { get; set; }
        public string peachtree_gl_account { get; set; }
        public string condition { get; set; }
        public bool is_condition_shown { get; set; }
        public DateTime? preorder_release_date { get; set; }
        public bool is_preorder_only { get; set; }
        public string preorder_message { get; set; }
        /// <summary>
        /// The minimum and maximum order quantities are stored as given, and nothing checks that
        /// the minimum is at most the maximum.
        /// </summary>
        public int order_quantity_minimum { get; set; }
        public int order_quantity_maximum { get; set; }
        public string open_graph_type { get; set; }
        public string open_graph_title { get; set; }
        public string open_graph_description { get; set; }
        public bool is_open_graph_thumbnail { get; set; }
        public string upc { get; set; }
        public DateTime? date_last_imported { get; set; }
        public int option_set_id { get; set; }
        public int tax_class_id { get; set; }
        public string option_set_display { get; set; }
        public string bin_picking_number { get; set; }
        public string custom_url { get; set; }
        public string availability { get; set; }
        /// <summary>
        /// Each DetachedResourceDto below represents a related resource as its own object, not as
        /// inline data.
        /// </summary>
        public DetachedResourceDto brand { get; set; }
        public DetachedResourceDto downloads { get; set; }
        public DetachedResourceDto images { get; set; }
        public DetachedResourceDto discount_rules { get; set; }
        public DetachedResourceDto configurable_fields { get; set; }
        public DetachedResourceDto custom_fields { get; set; }
        public DetachedResourceDto videos { get; set; }
        public DetachedResourceDto skus { get; set; }
        public DetachedResourceDto rules { get; set; }
        public DetachedResourceDto option_set { get; set; }
        public DetachedResourceDto options { get; set; }
        public DetachedResourceDto tax_class { get; set; }
        public DetachedResourceDto avalara_product_tax_code { get; set; }
    }
}
