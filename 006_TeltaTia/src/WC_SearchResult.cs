using System;

namespace TeltaTia
{
    /// <summary>
    /// Wraps one page of results with the paging figures needed to move between pages.
    /// </summary>
    public class WC_SearchResult<T> where T : class
    {
        /// <summary>
        /// Search Results
        /// </summary>
        public T Result { get; set; }

        /// <summary>
        /// Total Count of records based on the Search Criteria
        /// </summary>
        public int TotalCount { get; set; }

        /// <summary>
        /// Total Number of pages available based on the Page Size of the Search Query
        /// </summary>
        public int TotalPages { get; set; }

        /// <summary>
        /// Current Page Number (based on Search Query)
        /// </summary>
        public int CurrentPageNumber { get; set; }

        /// <summary>
        /// Page Size of each page of the Search Query
        /// </summary>
        public int PageSize { get; set; }

        /// <summary>
        /// If you know your Page Size and Total Count (and optionally the current Page Number), this will determine Total Pages (for you!) based
        /// on the default Search Query.
        /// </summary>
        /// <param name="result"></param>
        /// <param name="totalCount"></param>
        /// <param name="pageSize"></param>
        /// <param name="currentPageNumber"></param>
        public WC_SearchResult(T result, int totalCount, int pageSize, int currentPageNumber)
        {
            // Result and TotalCount are stored as given even when the paging figures fall back to
            // defaults.
            Result = result;
            TotalCount = totalCount;

            //Determine Page Size & other properties if we have record count
            if (pageSize > 0 && totalCount > 0)
            {
                // The page number is stored as given without checking it against TotalPages.
                CurrentPageNumber = currentPageNumber;
                PageSize = pageSize;

                //Total Pages = number of PageSize that goes into Total Count + 1 (so long as there's a remainder to the count on the page the search started)
                float ftTotalPages = (float)totalCount / (float)pageSize;
                // Rounds up so a partial last page counts, e.g. 45 records at 20 per page gives
                // 2.25, so 3 pages.
                TotalPages = (int)Math.Ceiling(ftTotalPages);

            }
            else
            {
                //Results are empty, default to page size 1
                CurrentPageNumber = 1;
                // Zero or negative counts or page sizes give one page of size 1, so callers never
                // divide by zero.
                TotalPages = 1;
                PageSize = 1;
            }

        }
    }
}
