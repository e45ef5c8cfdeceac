/*
 * Adds paged listing and plural-route creation on top of EntityClient. Each subclass supplies a
 * singular route through BuildEntityUri, which the inherited id-based get, put and delete use, and
 * a plural route through BuildPluralEntityUri, which is used here. Get and Post hide the base
 * versions rather than override them, so the plural routes apply only when called through this
 * type or a subclass.
 */
using System.Collections.Generic;
using System.Net.Http;
using TeltaTia;
using BelreNo;
using WelviNo;

namespace SyvaLio
{
    public abstract class EntityModularClient<TID, TEntity> : EntityClient<TID, TEntity>
    {
        protected abstract string BuildPluralEntityUri();

        public EntityModularClient(HttpClient httpClient, string routeEntityPrefix)
            : base(httpClient, routeEntityPrefix)
        {
        }


        public IEnumerable<TEntity> Get()
        {
            // Sends page number and page size of 0 as they are. The trailing .Result unwraps the
            // collection from the search result.
            var searchParams = new WC_Search
            {
                PageSize = 0,
                PageNumber = 0
            };
            
            return Get(searchParams).Result;
        }

        public WC_SearchResult<IEnumerable<TEntity>> Get(WC_Search search)
        {
            string urlParams = AddSearchParamsToUrl(BuildPluralEntityUri(), search);
            HttpResponseMessage notificationGroupResponse = HttpClient.GetAsync(urlParams).Result;

            EnsureRequestSuccess(notificationGroupResponse);

            var logGroupSearchResults = notificationGroupResponse.Content.ReadAsAsync<WC_SearchResult<IEnumerable<TEntity>>>().Result;

            return logGroupSearchResults;
        }

        public int Post(TEntity entity)
        {
            string url = BuildPluralEntityUri();
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(url, entity).Result;
            EnsureRequestSuccess(response);

            return response.Content.ReadAsAsync<int>().Result;
        }



        private string AddSearchParamsToUrl(string baseUrl, WC_Search search)
        {
            // A null search sends the plural route with no query string.
            if (search == null) return baseUrl;
         
            baseUrl = WC_QueryStringHelper.AppendQueryStringParameterToURL(baseUrl, "PageNumber", search.PageNumber.ToString());
            baseUrl = WC_QueryStringHelper.AppendQueryStringParameterToURL(baseUrl, "PageSize", search.PageSize.ToString());

            return baseUrl;
        }
    }
}
