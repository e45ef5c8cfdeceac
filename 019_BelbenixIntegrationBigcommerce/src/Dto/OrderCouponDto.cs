namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// One coupon applied to an order, read from the order's coupons resource.
    /// </summary>
    public class OrderCouponDto
    {
        public int id { get; set; }
        public int coupon_id { get; set; }
        public int order_id { get; set; }
        public string code { get; set; }
        public decimal amount { get; set; }
        public int type { get; set; }
        public decimal discount { get; set; }
    }
}
