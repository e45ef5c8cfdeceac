using System;

namespace TeltaTia.QuickBooksOnline.Dto
{
    /// <summary>
    /// The OAuth state of a QuickBooks Online connection as the web API hands it back and forth:
    /// first the AuthorizationUri to open, then the AuthorizationCode and CompanyId (realm) the
    /// user's sign-in returned, and finally the tokens that the accounting package keeps.
    /// </summary>
    public class QboToken
    {
        public string AuthorizationUri { get; set; }
        public string AuthorizationCode { get; set; }
        public string CompanyId { get; set; }
        public string Token { get; set; }
        public string TokenSecret { get; set; }
        public string AccessToken { get; set; }
        public string RefreshToken { get; set; }
    }

    public class CompanyInfoDto
    {
        public string CompanyName { get; set; }
    }

    /// <summary>
    /// A ledger account of the connected company.
    /// </summary>
    public class AccountDto
    {
        public string Id { get; set; }
        public string Name { get; set; }
        public string AcctNum { get; set; }
        public string FullyQualifiedName { get; set; }
        public bool Active { get; set; }
    }

    /// <summary>
    /// A QuickBooks class; revenue items can be tagged with one (Id), shown by FullyQualifiedName.
    /// </summary>
    public class ClassDto
    {
        public string Id { get; set; }
        public string FullyQualifiedName { get; set; }
        public bool Active { get; set; }
    }

    public class JournalEntryDto
    {
    }

    /// <summary>
    /// Wraps a batch so that it travels in RequestBody.
    /// </summary>
    public class BatchRequestDto<T>
    {
        public T RequestBody { get; set; }
    }

    /// <summary>
    /// One item of a batch request.
    /// </summary>
    public class BatchRequestItemDto<T>
    {
    }

    /// <summary>
    /// The result of one batch item.
    /// </summary>
    public class BatchResponseDto<T>
    {
    }

    /// <summary>
    /// An error reported by QuickBooks Online, with its numeric error code (212, 270, ...).
    /// </summary>
    public class PlatformResponseException : Exception
    {
        public int ErrorCode { get; private set; }

        public PlatformResponseException(int errorCode, string message) : base(message)
        {
            ErrorCode = errorCode;
        }
    }
}
