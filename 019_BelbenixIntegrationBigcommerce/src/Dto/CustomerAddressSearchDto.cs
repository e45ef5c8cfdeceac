namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// Used to find customer addresses
    /// </summary>
    public class CustomerAddressSearchDto : BaseSearchDto
    {
        /// <summary>
        /// Retrieves a list of addresses assigned to the specified customer. 
        /// If no customers exist in your store or no conditions matched, an empty JSON array is returned.
        /// The CountDto object may be used with this option.
        /// </summary>
    }
}
