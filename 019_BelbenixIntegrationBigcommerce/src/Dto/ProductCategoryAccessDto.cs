/*
 * Pairs an access type string with a list of category ids.
 */
using System.Collections.Generic;

namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class ProductCategoryAccessDto
    {
        public string type { get; set; }
        public IEnumerable<int> categories { get; set; }
    }
}
