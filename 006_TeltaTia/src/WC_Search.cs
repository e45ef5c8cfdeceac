/*
 * Carries paging input as two public fields, starting at page 1 with page size 0.
 */
using Newtonsoft.Json;

namespace TeltaTia
{
    public class WC_Search
    {
        public int PageNumber = 1;
        public int PageSize = 0;
    }
}
