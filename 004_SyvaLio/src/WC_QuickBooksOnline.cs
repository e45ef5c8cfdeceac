/*
 * Calls the accounting-package endpoints that work with QuickBooks Online. Each method builds a
 * path from the overridden BuildEntityUri, sends one blocking request, checks it with AssertIsGood
 * and deserializes the body into a DTO. AssertIsGood is the one place failures are translated, so
 * on a non-2xx status every method raises either PlatformResponseException or a plain Exception.
 * QboToken is both what the authorization and reconnect calls return and what
 * ConvertAuthorizationCodeToTokens accepts and returns.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using Newtonsoft.Json;
using TeltaTia;
using TeltaTia.QuickBooksOnline.Dto;
using System.Text;
using System.Text.RegularExpressions;

namespace SyvaLio
{
	public class WC_QuickBooksOnline : EntityModularClient<int, WC_CE_CreditType>
	{
		public WC_QuickBooksOnline(HttpClient httpClient) : base(httpClient, null) { }

		/// <summary>
		/// Entity paths use the singular AccountingPackage root, while the plural override below
		/// uses AccountingPackages.
		/// </summary>
		protected override string BuildEntityUri()
		{
			return base.BuildEntityUri("AccountingPackage");
		}

		protected override string BuildPluralEntityUri()
		{
			return base.BuildEntityUri("AccountingPackages");
		}

		/// <summary>
		/// Basically the same as EnsureRequestSuccess but with a new PlatformResponseException
		/// </summary>
		/// <param name="response"></param>
		protected void AssertIsGood(HttpResponseMessage response)
		{
			if (!response.IsSuccessStatusCode)
			{
				var reasonPhrase = response.Content.ReadAsStringAsync().Result;
				if (String.IsNullOrWhiteSpace(reasonPhrase)) reasonPhrase = "(no message given)";

				// Looks case-insensitively for "Error code" followed by digits anywhere in the
				// body: "Request failed. Error code 6240: ..." yields 6240 as the
				// PlatformResponseException code.
				var statusMatch = Regex.Match(reasonPhrase, @"\bError code (\d+)", RegexOptions.IgnoreCase);
				if (statusMatch != null && statusMatch.Success && statusMatch.Groups.Count > 1)
				{
					var code = 0;
					// If the digits don't fit in an int, TryParse leaves code at 0, and the
					// exception still carries the full body.
					int.TryParse(statusMatch.Groups[1].Value, out code);
					throw new PlatformResponseException(code, reasonPhrase);
				}

				// Fallback when no error code is found: the message combines the request path, the
				// numeric status, the reason phrase and the body.
				throw new Exception($"HTTP error {response.RequestMessage.RequestUri.AbsolutePath}\r\n({(int)response.StatusCode}) {response.ReasonPhrase}: {reasonPhrase}");
			}
		}

		public QboToken GetAuthorizationUri(int accountingPackageId)
		{
			var response = HttpClient.GetAsync(string.Format("{0}/{1}/QuickBooksOnline/AuthorizationUri", BuildEntityUri(), accountingPackageId)).Result;
			AssertIsGood(response);

			var token = response.Content.ReadAsAsync<QboToken>().Result;
			return token;
		}

		public QboToken ConvertAuthorizationCodeToTokens(QboToken token)
		{
			// The token is serialized with Newtonsoft into a UTF-8 JSON body rather than through
			// PostAsJsonAsync.
			HttpContent content = new StringContent(JsonConvert.SerializeObject(token), Encoding.UTF8, "application/json");

			var response = HttpClient.PostAsync(string.Format("{0}/QuickBooksOnline/ConvertAuthorizationCode", BuildEntityUri()), content).Result;
			AssertIsGood(response);

			// The parameter is reassigned to the server's reply, so the caller's token object is
			// left as it was and the returned one must be used.
			token = response.Content.ReadAsAsync<QboToken>().Result;
			return token;
		}

		public QboToken ReconnectRealm(int accountingPackageId)
		{
			var response = HttpClient.GetAsync(string.Format("{0}/{1}/QuickBooksOnline/ReconnectRealm", BuildEntityUri(), accountingPackageId)).Result;
			AssertIsGood(response);

			var tokenDto = response.Content.ReadAsAsync<QboToken>().Result;
			return tokenDto;
		}

		public CompanyInfoDto GetCompanyInfo(int accountingPackageId)
		{
			var response = HttpClient.GetAsync(string.Format("{0}/{1}/QuickBooksOnline/CompanyInfo", BuildEntityUri(), accountingPackageId)).Result;
			AssertIsGood(response);

			var companyInfoDto = response.Content.ReadAsAsync<CompanyInfoDto>().Result;
			return companyInfoDto;
		}

		public IEnumerable<AccountDto> GetAccounts(int accountingPackageId)
		{
			var response = HttpClient.GetAsync(string.Format("{0}/{1}/QuickBooksOnline/Accounts", BuildEntityUri(), accountingPackageId)).Result;
			AssertIsGood(response);

			var accountDtos = response.Content.ReadAsAsync<IEnumerable<AccountDto>>().Result;
			return accountDtos;
		}

		public IEnumerable<ClassDto> GetClasses(int accountingPackageId)
		{
			var response = HttpClient.GetAsync(string.Format("{0}/{1}/QuickBooksOnline/Classes", BuildEntityUri(), accountingPackageId)).Result;
			AssertIsGood(response);

			var classDtos = response.Content.ReadAsAsync<IEnumerable<ClassDto>>().Result;
			return classDtos;
		}

		public IEnumerable<BatchResponseDto<JournalEntryDto>> PostJournalEntries(int accountingPackageId, IEnumerable<BatchRequestItemDto<JournalEntryDto>> journalEntriesBatch)
		{
			// The batch items are wrapped in a BatchRequestDto as its RequestBody, and the reply
			// is read as a sequence of BatchResponseDto.
			var response = HttpClient.PostAsJsonAsync(string.Format("{0}/{1}/QuickBooksOnline/PostJournalEntries", BuildEntityUri(), accountingPackageId), 
				new BatchRequestDto<IEnumerable<BatchRequestItemDto<JournalEntryDto>>>() { RequestBody = journalEntriesBatch }).Result;
			AssertIsGood(response);

			var batchResponse = response.Content.ReadAsAsync<IEnumerable<BatchResponseDto<JournalEntryDto>>>().Result;
			return batchResponse;
		}

	}
}
