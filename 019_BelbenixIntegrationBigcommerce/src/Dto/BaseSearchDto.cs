/*
 * Base for search parameters, defaulting to page 1 and a limit of 20 unless a caller sets them.
 */
namespace Belbenix.Integration.Bigcommerce.Dto
{
    public abstract class BaseSearchDto
    {
        public  int page { get; set; }

        public int limit { get; set; }

        public string sort { get; set; }

        public BaseSearchDto()
        {
            page = 1;
            limit = 20;
        }
    }
}
