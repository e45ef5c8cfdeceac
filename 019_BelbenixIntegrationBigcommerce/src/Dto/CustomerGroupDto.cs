using System;

namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// Read through the customer group search; its fields map by name to the service's JSON.
    /// </summary>
    public class CustomerGroupDto
    {
        /// <summary>
        /// Customer group id
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// Name of the customer group
        /// </summary>
        public string name { get; set; }

        /// <summary>
        /// Determines if this customer group is the default customer group for the storefront.
        /// </summary>
        public bool is_default { get; set; }

        /// <summary>
        /// Object determining the access to store categories that belong to this group.
        /// </summary>
        public ProductCategoryAccessDto category_access { get; set; }
    }
}
