/*
 * Pairs one page of results (a public field) with the overall TotalCount.
 */
namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class SearchResultsDto<T>
    {
        public T Result;
        public int TotalCount { get; set; }
    }
}
