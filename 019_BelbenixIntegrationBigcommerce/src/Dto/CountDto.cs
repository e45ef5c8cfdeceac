namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// Used for counting endpoints
    /// </summary>
    public class CountDto
    {
        /// <summary>
        /// Zero when the endpoint reports nothing found, as the count methods return 0 on a null
        /// response.
        /// </summary>
        public int count { get; set; }
    }
}
