namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// Parent class for resources the client must retrieve using another request to Bigcommerce (e.g. OrderProductDto)
    /// </summary>
    public class DetachedResourceDto
    {
        /// <summary>
        /// Absolute address of the resource, fetched as is without the base path.
        /// </summary>
        public string url { get; set; }
        public string resource { get; set; }
    }
}
