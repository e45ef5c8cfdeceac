/*
 * Customer group filters; a null is_default is left out of the query.
 */
namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class CustomerGroupSearchDto : BaseSearchDto
    {
        public string name { get; set; }

        public bool? is_default { get; set; }
    }
}
