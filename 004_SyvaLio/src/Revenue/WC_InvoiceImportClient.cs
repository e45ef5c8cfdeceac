using System;
using TeltaTia.Revenue;
using  SyvaLio;
using System.IO;
using System.Net.Http;
using System.Net.Http.Headers;

namespace SyvaLio.Revenue
{
    /// <summary>
    /// Sends the CSV as multipart form data straight through HttpClient, because service errors
    /// come back in the WC_API_Error response header rather than the body.
    /// </summary>
    public class WC_InvoiceImportClient : WC_WebServiceClient
    {

        /// <summary>
        /// Runs the validate on the .csv invoice import
        /// </summary>
        /// <param name="InvoiceImport">the WC_CsvInvoiceImportSettings</param>
        /// <returns>A WC_InvoiceImportValidationResults</returns>
        public WC_CsvImportValidationResults ValidateInvoiceImportSource(WC_CsvInvoiceImportSettings InvoiceImport)
        {
            //have to dynamically grab the right error schenanigans from the headers (for now)
            HttpResponseMessage response = null;

            //Builds the http request
            MultipartFormDataContent form = new MultipartFormDataContent();

            // The stream is read as it is; it must be positioned at the start of the data and left
            // open until the post completes.
            StreamContent stramContent = new StreamContent(InvoiceImport.FileStream);
            stramContent.Headers.ContentType = MediaTypeHeaderValue.Parse("text/csv");

            form.Add(stramContent, "file", "file.csv");
            // Adds the same content a second time with no name, which the service side binds as
            // the model; removing it changes what the service receives.
            form.Add(stramContent); // Yes this is correct..need the name and this json model binds

            // .Result blocks until the call completes, so calling this on a thread with a
            // synchronization context, such as a UI thread, can deadlock.
            response = HttpClient.PostAsync(GetFullRequestURL("Invoices/Import/Csv/Validate"), form).Result;
            // Errors are detected only by this header, not by the status code; all of its values
            // are joined into one message.
            if (response.Headers.Contains("WC_API_Error")) 
                throw new Exception(string.Join(Environment.NewLine, response.Headers.GetValues("WC_API_Error")));

            var returnDto = response.Content.ReadAsAsync<WC_CsvImportValidationResults>().Result;
            return returnDto;            
        }


        /// <summary>
        /// Imports a .CSV invoice as successful payment transactions
        /// </summary>
        /// <param name="InvoiceImport">The WC_CsvInvoiceImportSettings object</param>
        public void ImportInvoice(WC_CsvInvoiceImportSettings InvoiceImport)
        {
            //have to dynamically grab the right error schenanigans from the headers (for now)
            HttpResponseMessage response = null;

            //Builds the http request
            MultipartFormDataContent form = new MultipartFormDataContent();
            
            //Does the file content
            StreamContent stramContent = new StreamContent(InvoiceImport.FileStream);
            stramContent.Headers.ContentType = MediaTypeHeaderValue.Parse("text/csv");

            form.Add(stramContent, "file", "file.csv");

            //add the properties
            form.Add(new StringContent(InvoiceImport.BatchNumber), "BatchNumber");
            // StringContent fails on null values, so all of these settings must be set before the
            // import is called.
            form.Add(new StringContent(InvoiceImport.InvoiceDate), "InvoiceDate");
            form.Add(new StringContent(InvoiceImport.ServicePeriod), "ServicePeriod");
            form.Add(new StringContent(InvoiceImport.Terms), "Terms");
            form.Add(new StringContent(InvoiceImport.NotificationEmail), "NotificationEmailAddresses");

            // This call returns nothing; success means only that no WC_API_Error header came back.
            response = HttpClient.PostAsync(GetFullRequestURL("Invoices/Import/Csv"), form).Result;            
            if (response.Headers.Contains("WC_API_Error")) 
                throw new Exception(string.Join(Environment.NewLine, response.Headers.GetValues("WC_API_Error")));                        
        }

    }
}
