namespace Belbenix.Integration.Bigcommerce.Dto
{
    /// <summary>
    /// Adds customer filters to the shared search paging fields from BaseSearchDto.
    /// </summary>
    public class CustomerSearchDto : BaseSearchDto
    {
        public string first_name { get; set; }
        public string last_name { get; set; }
        public string company { get; set; }
        public string email { get; set; }
    }
}
