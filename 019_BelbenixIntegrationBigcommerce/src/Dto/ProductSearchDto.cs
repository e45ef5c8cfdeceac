/*
 * Adds name and keyword_filter criteria to the shared BaseSearchDto fields.
 */
namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class ProductSearchDto : BaseSearchDto
    {
        public string name { get; set; }
        public string keyword_filter { get; set; }
    }
}
