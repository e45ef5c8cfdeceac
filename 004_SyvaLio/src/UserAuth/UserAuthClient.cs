/*
 * Calls the service's authorized-user routes. These authenticate a user; read users by id, by
 * username, or by tenant and username; and search users page by page. They also upsert one user
 * and delete by id, by tenant and username, or across all tenants. Single-user routes share the
 * AuthorizedUser/ prefix, and list routes use AuthorizedUsers. Each method returns what the
 * inherited Get, Post or Delete helper yields, with no checks of its own.
 */
using System.Collections.Generic;
using TeltaTia;
using TeltaTia.UserAuth;
using WC_UserAuthRequest = WelviNo.WC_UserAuthRequest;
using WC_UserAuthResponse = WelviNo.WC_UserAuthResponse;
using WC_UserAuthRead = WelviNo.WC_UserAuthRead;
using WC_UserAuthReadMin = WelviNo.WC_UserAuthReadMinDto;
using WC_UserAuthUpsert = WelviNo.WC_UserAuthUpsert;

namespace SyvaLio.UserAuth
{
    public class UserAuthClient : WC_WebServiceClient
    {
        #region Post
        public WC_UserAuthResponse IsValidUser(WC_UserAuthRequest request)
        {
            var controller = "AuthorizedUser/Authenticate";
            // Posts the request and returns the response body deserialized as WC_UserAuthResponse.
            var result = Post<WC_UserAuthRequest, WC_UserAuthResponse>(controller, request);
            return result;
        }

        public WC_UserAuthRead GetAuthorizedUser(int userId)
        {
            var controller = "AuthorizedUser/" + userId;
            return Get<WC_UserAuthRead>(controller);
        }

        public WC_UserAuthRead GetAuthorizedUser(string username)
        {
            // The int and string overloads build routes of the same shape, AuthorizedUser/{value}.
            // The id 15 and the username "15" therefore produce the same URL.
            var controller = "AuthorizedUser/" + username;
            return Get<WC_UserAuthRead>(controller);
        }

        public WC_UserAuthRead GetAuthorizedUser(string tenant, string username)
        {
            var controller = "AuthorizedUser/" + tenant + "/" + username;
            return Get<WC_UserAuthRead>(controller);
        }

        public List<WC_UserAuthReadMin> GetAuthorizedUsers(string tenant, int userTypeId)
        {
            var controller = "AuthorizedUsers//" + tenant + "/" + userTypeId;
            return Get<List<WC_UserAuthReadMin>>(controller);
        }

        public WC_SearchResult<List<WC_UserAuthRead>> Search(WC_UserAuthSearch search)
        {
            // PageNumber and PageSize are always sent. Every other filter is added only when its
            // number is above zero or its string is non-empty, and only the string filters are
            // escaped. Example: page 2, size 25, Tenant "North Side" and UserTypeId 3 give
            // AuthorizedUsers?PageNumber=2&PageSize=25&Tenant=North%20Side&UserTypeId=3. A null
            // search throws NullReferenceException.
            var controller = "AuthorizedUsers?PageNumber=" + search.PageNumber + "&PageSize=" + search.PageSize;

            if (search.CustomerId > 0)
                controller += "&CustomerId=" + search.CustomerId;

            if (!string.IsNullOrEmpty(search.Email))
                controller += "&Email=" + System.Uri.EscapeDataString(search.Email);

            if (!string.IsNullOrEmpty(search.Tenant))
                controller += "&Tenant=" + System.Uri.EscapeDataString(search.Tenant);

            if (search.TenantProfileId > 0)
                controller += "&TenantProfileId=" + search.TenantProfileId;

            if (search.TenantUserNum > 0)
                controller += "&TenantUserNum=" + search.TenantUserNum;

            if (!string.IsNullOrEmpty(search.Username))
                controller += "&Username=" + System.Uri.EscapeDataString(search.Username);

            if (!string.IsNullOrEmpty(search.UsernameContains))
                controller += "&UsernameContains=" + System.Uri.EscapeDataString(search.UsernameContains);

            if (search.UserTypeId > 0)
                controller += "&UserTypeId=" + search.UserTypeId;
            
            var result = Get<WC_SearchResult<List<WC_UserAuthRead>>>(controller);
            return result;
        }

        public int UpsertAuthorizedUser(WC_UserAuthUpsert authUser)
        {
            var controller = "AuthorizedUsers";
            // Returns the int that the Post helper deserializes from the response.
            return Post<WC_UserAuthUpsert, int>(controller, authUser);
        }

        public void DeleteAuthorizedUser(int userId)
        {
            var controller = "AuthorizedUser/" + userId;
            // The deserialized response body is discarded.
            Delete<WC_UserAuthUpsert>(controller);
        }

        public void DeleteAuthorizedUserFromTenantAndUsername(string tenant, string userName)
        {
            var controller = "AuthorizedUser/" + tenant + "/" + userName;
            // Targets the same tenant/username route that GetAuthorizedUser(tenant, username)
            // reads.
            Delete<WC_UserAuthUpsert>(controller);
        }

        public void DeleteAuthorizedUserFromAllTenants(int userTypeId, string userName)
        {
            var controller = "AuthorizedUser/AllTenants/" + userTypeId + "/" + userName;
            // Uses the non-generic Delete overload, unlike the two delete methods above.
            Delete(controller);
        }
        #endregion
    }
}
