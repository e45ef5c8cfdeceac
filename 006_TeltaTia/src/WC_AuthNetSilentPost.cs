/*
 * Holds the fields of a payment gateway's silent post: response code and text, AVS, authorisation
 * and transaction codes, billing and shipping details, invoice and amounts, hash, card-check
 * results and subscription data. Unlike the other classes here, it has no base class and raises no
 * change notifications; every property is a plain get/set over a private field. Strings default to
 * empty and numbers to zero. Nothing in the class parses, validates or combines the values.
 */
using System;

namespace TeltaTia
{
	public class WC_AuthNetSilentPost
	{
		#region " New-way Members "
		/// <summary>
		/// ResponseReasonCode and InvoiceNum are ints, so whatever fills them from posted text has
		/// to parse them first. The other code fields, including AuthCode and TransID, are kept as
		/// strings.
		/// </summary>
		private int mint_ResponseReasonCode = 0;
		public int ResponseReasonCode {
			get { return mint_ResponseReasonCode; }
			set { mint_ResponseReasonCode = value; }
		}
		private string mstr_ResponseReasonText = "";
		public string ResponseReasonText {
			get { return mstr_ResponseReasonText; }
			set { mstr_ResponseReasonText = value; }
		}
		private string mstr_AVSCode = "";
		public string AVSCode {
			get { return mstr_AVSCode; }
			set { mstr_AVSCode = value; }
		}
		private string mstr_AuthCode = "";
		public string AuthCode {
			get { return mstr_AuthCode; }
			set { mstr_AuthCode = value; }
		}
		private string mstr_TransID = "";
		public string TransID {
			get { return mstr_TransID; }
			set { mstr_TransID = value; }
		}
		/// <summary>
		/// Method, CardType and AccountNumber are stored exactly as assigned; nothing here checks
		/// their format.
		/// </summary>
		private string mstr_Method = "";
		public string Method {
			get { return mstr_Method; }
			set { mstr_Method = value; }
		}
		private string mstr_CardType = "";
		public string CardType {
			get { return mstr_CardType; }
			set { mstr_CardType = value; }
		}
		private string mstr_AccountNumber = "";
		public string AccountNumber {
			get { return mstr_AccountNumber; }
			set { mstr_AccountNumber = value; }
		}
		private string mstr_FirstName = "";
		public string FirstName {
			get { return mstr_FirstName; }
			set { mstr_FirstName = value; }
		}
		private string mstr_LastName = "";
		public string LastName {
			get { return mstr_LastName; }
			set { mstr_LastName = value; }
		}
		private string mstr_Company = "";
		public string Company {
			get { return mstr_Company; }
			set { mstr_Company = value; }
		}
		private string mstr_Address = "";
		public string Address {
			get { return mstr_Address; }
			set { mstr_Address = value; }
		}
		private string mstr_City = "";
		public string City {
			get { return mstr_City; }
			set { mstr_City = value; }
		}
		private string mstr_State = "";
		public string State {
			get { return mstr_State; }
			set { mstr_State = value; }
		}
		private string mstr_Zip = "";
		public string Zip {
			get { return mstr_Zip; }
			set { mstr_Zip = value; }
		}
		private string mstr_Country = "";
		public string Country {
			get { return mstr_Country; }
			set { mstr_Country = value; }
		}
		private string mstr_Phone = "";
		public string Phone {
			get { return mstr_Phone; }
			set { mstr_Phone = value; }
		}
		private string mstr_Fax = "";
		public string Fax {
			get { return mstr_Fax; }
			set { mstr_Fax = value; }
		}
		/// <summary>
		/// Email is the last field of the billing group; the ShipTo group below has no phone, fax
		/// or email counterpart.
		/// </summary>
		private string mstr_Email = "";
		public string Email {
			get { return mstr_Email; }
			set { mstr_Email = value; }
		}
		private int mint_InvoiceNum = 0;
		public int InvoiceNum {
			get { return mint_InvoiceNum; }
			set { mint_InvoiceNum = value; }
		}
		private string mstr_Description = "";
		public string Description {
			get { return mstr_Description; }
			set { mstr_Description = value; }
		}
		private string mstr_Type = "";
		public string Type {
			get { return mstr_Type; }
			set { mstr_Type = value; }
		}
		private string mstr_CustID = "";
		public string CustID {
			get { return mstr_CustID; }
			set { mstr_CustID = value; }
		}
		/// <summary>
		/// The ShipTo group repeats the billing name, company, address, city, state, zip and
		/// country fields.
		/// </summary>
		private string mstr_ShipToFirstName = "";
		public string ShipToFirstName {
			get { return mstr_ShipToFirstName; }
			set { mstr_ShipToFirstName = value; }
		}
		private string mstr_ShipToLastName = "";
		public string ShipToLastName {
			get { return mstr_ShipToLastName; }
			set { mstr_ShipToLastName = value; }
		}
		private string mstr_ShipToCompany = "";
		public string ShipToCompany {
			get { return mstr_ShipToCompany; }
			set { mstr_ShipToCompany = value; }
		}
		private string mstr_ShipToAddress = "";
		public string ShipToAddress {
			get { return mstr_ShipToAddress; }
			set { mstr_ShipToAddress = value; }
		}
		private string mstr_ShipToCity = "";
		public string ShipToCity {
			get { return mstr_ShipToCity; }
			set { mstr_ShipToCity = value; }
		}
		private string mstr_ShipToState = "";
		public string ShipToState {
			get { return mstr_ShipToState; }
			set { mstr_ShipToState = value; }
		}
		private string mstr_ShipToZip = "";
		public string ShipToZip {
			get { return mstr_ShipToZip; }
			set { mstr_ShipToZip = value; }
		}
		private string mstr_ShipToCountry = "";
		public string ShipToCountry {
			get { return mstr_ShipToCountry; }
			set { mstr_ShipToCountry = value; }
		}
		/// <summary>
		/// new decimal() is zero, the same starting value that Tax, Duty and Freight get from their
		/// literal 0. No total is derived from these four amounts.
		/// </summary>
		private decimal mdec_Amount = new decimal();
		public decimal Amount {
			get { return mdec_Amount; }
			set { mdec_Amount = value; }
		}
		private decimal mdec_Tax = 0;
		public decimal Tax {
			get { return mdec_Tax; }
			set { mdec_Tax = value; }
		}
		private decimal mdec_Duty = 0;
		public decimal Duty {
			get { return mdec_Duty; }
			set { mdec_Duty = value; }
		}
		private decimal mdec_Freight = 0;
		public decimal Freight {
			get { return mdec_Freight; }
			set { mdec_Freight = value; }
		}
		/// <summary>
		/// TaxExempt is text rather than a bool, so it keeps whatever form the caller assigns.
		/// </summary>
		private string mstr_TaxExempt = "";
		public string TaxExempt {
			get { return mstr_TaxExempt; }
			set { mstr_TaxExempt = value; }
		}
		private string mstr_PONum = "";
		public string PONum {
			get { return mstr_PONum; }
			set { mstr_PONum = value; }
		}
		/// <summary>
		/// MD5Hash only stores the hash string; nothing in this class computes it or compares it
		/// with anything.
		/// </summary>
		private string mstr_MD5Hash = "";
		public string MD5Hash {
			get { return mstr_MD5Hash; }
			set { mstr_MD5Hash = value; }
		}
		private string mstr_CVV2RespCode = "";
		public string CVV2RespCode {
			get { return mstr_CVV2RespCode; }
			set { mstr_CVV2RespCode = value; }
		}
		private string mstr_CAVVResponse = "";
		public string CAVVResponse {
			get { return mstr_CAVVResponse; }
			set { mstr_CAVVResponse = value; }
		}
		/// <summary>
		/// TestRequest is also kept as text, so callers read its meaning from the contents
		/// themselves.
		/// </summary>
		private string mstr_TestRequest = "";
		public string TestRequest {
			get { return mstr_TestRequest; }
			set { mstr_TestRequest = value; }
		}
		private string mstr_SubscriptionID = "";
		public string SubscriptionID {
			get { return mstr_SubscriptionID; }
			set { mstr_SubscriptionID = value; }
		}
		/// <summary>
		/// SubscriptionID is text, while SubscriptionPayNum is an int that defaults to zero.
		/// </summary>
		private int mint_SubscriptionPayNum = 0;
		public int SubscriptionPayNum {
			get { return mint_SubscriptionPayNum; }
			set { mint_SubscriptionPayNum = value; }
		}
		#endregion
	}
}
