namespace TeltaTia.UserAuth
{
    /// <summary>
    /// Filters for the authorized-user search. Paging is always sent; a filter is applied only when
    /// it is set (a positive number or a non-empty string).
    /// </summary>
    public class WC_UserAuthSearch
    {
        public int PageNumber { get; set; }
        public int PageSize { get; set; }
        public int CustomerId { get; set; }
        public string Email { get; set; }
        public string Tenant { get; set; }
        public int TenantProfileId { get; set; }
        public int TenantUserNum { get; set; }
        public string Username { get; set; }
        public string UsernameContains { get; set; }
        public int UserTypeId { get; set; }
    }
}
