/*
 * Calls the profile spreadsheet import endpoints: fetching a template location, validating a local
 * workbook by uploading it with its settings, and starting an import from a config. Each call
 * first checks for a WC_API_Error response header and turns its values into an
 * InvalidOperationException before the status code is looked at. The template and validation calls
 * then try to pull a readable message out of an error body. After its argument checks, validation
 * converts every failure into a result object instead of throwing. The constructor raises the
 * HttpClient timeout to two hours, which applies to all three calls.
 */
using System;
using System.IO;
using System.Net.Http;
using System.Net.Http.Headers;
using Newtonsoft.Json;
using TeltaTia;
using TeltaTia.Profile.Import;

namespace SyvaLio
{
    public class ProfileImportClient : EntityClient<int, WC_Profile>
    {
        public ProfileImportClient(HttpClient httpClient)
            : base(httpClient, null)
        {
            // HttpClient only allows Timeout to be changed before its first request. This
            // constructor must therefore run before the shared client has sent anything, or the
            // assignment throws InvalidOperationException.
            HttpClient.Timeout = TimeSpan.FromMinutes(120);
        }

        public string GetIProfileImportExcelTemplateUrl()
        {
            HttpResponseMessage response = HttpClient.GetAsync(string.Format("{0}/Import/Excel/Template", BuildEntityUri("Profile"))).Result;

            // Catch specific error information if sent by the API
            if (response.Headers.Contains("WC_API_Error")) throw new InvalidOperationException(string.Join(Environment.NewLine, response.Headers.GetValues("WC_API_Error")));

            // The body is read before the status check so that it is still available inside the
            // catch below.
            string resultContent = response.Content.ReadAsStringAsync().Result;

            try
            {
                // On a non-2xx status, the catch prefers the Message of a
                // ProfileImportValidationResultDto parsed from the body and falls back to the raw
                // body. It rethrows the original HttpRequestException only when the body is blank.
                response.EnsureSuccessStatusCode();
            }
            catch (Exception)
            {
                //if there is an ImportValidationResult DTO Message -- pull out the message that was sent explicitly...
                if (!string.IsNullOrWhiteSpace(resultContent))
                {
                    var importValidationResult = JsonConvert.DeserializeObject<ProfileImportValidationResultDto>(resultContent);

                    string message = resultContent;
                    if (importValidationResult != null && !string.IsNullOrWhiteSpace(importValidationResult.Message))
                        message = importValidationResult.Message;

                    throw new InvalidOperationException(message);
                }
                throw;
            }

            // The success body is a JSON string literal, so it is deserialized rather than
            // returned raw: a body of "\"abc\"" yields abc.
            return JsonConvert.DeserializeObject<string>(resultContent);
        }

        public ProfileImportValidationResultDto ValidateProfileImport(ProfileImportValidationConfigDto config)
        {
            // Created up front so the catch below always has an object to mark as failed.
            var validationResult = new ProfileImportValidationResultDto();

            //basic config checks -- throwing these errors is ok -- not valid for any reason since by definition they MUST have this info..
            if (config == null) throw new ArgumentNullException("config", "config is required");
            // These checks sit outside the try, so a missing config, a blank path or an absent
            // file throws to the caller instead of producing a result.
            if (string.IsNullOrWhiteSpace(config.LocalFilePath)) throw new ArgumentNullException("LocalFilePath", "LocalFilePath is required");
            if (!new FileInfo(config.LocalFilePath).Exists) throw new InvalidOperationException(string.Format("File Not Found: {0}", config.LocalFilePath));

            // For members.xlsx, the form part is named members and carries members.xlsx as its
            // file name.
            string fileName = Path.GetFileName(config.LocalFilePath);
            string fileNameNoExtention = Path.GetFileNameWithoutExtension(config.LocalFilePath);

            try
            {
                // The using keeps the file stream open until the response has been read, because
                // the stream content is sent from it during the POST.
                using (FileStream fs = File.OpenRead(config.LocalFilePath))
                {
                    var form = new MultipartFormDataContent();
                    var streamContent = new StreamContent(fs);
                    streamContent.Headers.ContentType = MediaTypeHeaderValue.Parse("application/excel");
                    form.Add(streamContent, fileNameNoExtention, fileName);

                    string json = JsonConvert.SerializeObject(config);
                    // The whole config, local path included, goes along as JSON in a form field
                    // named configJson.
                    form.Add(new StringContent(json), "configJson");

                    HttpResponseMessage response = HttpClient.PostAsync(string.Format("{0}/Import/Excel/Validation", BuildEntityUri("Profile")), form).Result;

                    // Catch specific error information if sent by the API
                    if (response.Headers.Contains("WC_API_Error")) throw new InvalidOperationException(string.Join(Environment.NewLine, response.Headers.GetValues("WC_API_Error")));

                    string resultContent = response.Content.ReadAsStringAsync().Result;

                    try
                    {
                        // Same status handling as the template call. Its InvalidOperationException
                        // is caught by the outer catch and turned into HasError.
                        response.EnsureSuccessStatusCode();
                    }
                    catch (Exception)
                    {
                        //if there is an ImportValidationResult DTO Message -- pull out the message that was sent explicitly...
                        if (!string.IsNullOrWhiteSpace(resultContent))
                        {
                            var importValidationResult = JsonConvert.DeserializeObject<ProfileImportValidationResultDto>(resultContent);

                            string message = resultContent;
                            if (importValidationResult != null && !string.IsNullOrWhiteSpace(importValidationResult.Message))
                                message = importValidationResult.Message;

                            throw new InvalidOperationException(message);
                        }
                        throw;
                    }

                    // On success, the server's own validation result replaces the empty one.
                    validationResult = JsonConvert.DeserializeObject<ProfileImportValidationResultDto>(resultContent);
                }
            }
            catch (Exception ex)
            {
                // Up to two levels of inner exception messages are appended, separated by two
                // spaces: outer "A" with inner "B" gives "A  B".
                validationResult.HasError = true;
                validationResult.Message = ex.Message;
                if (ex.InnerException != null)
                {
                    validationResult.Message = validationResult.Message + "  " + ex.InnerException.Message;
                    if (ex.InnerException.InnerException != null)
                    {
                        validationResult.Message = validationResult.Message + "  " + ex.InnerException.InnerException.Message;
                    }
                }
            }

            return validationResult;
        }

        public void ImportProfiles(ProfileImportConfigDto config)
        {
            // Only the config is posted, as JSON; this call uploads no file.
            HttpResponseMessage response = HttpClient.PostAsJsonAsync(string.Format("{0}/Import/Excel", BuildEntityUri("Profile")), config).Result;

            // Catch specific error information if sent by the API
            if (response.Headers.Contains("WC_API_Error")) throw new InvalidOperationException(string.Join(Environment.NewLine, response.Headers.GetValues("WC_API_Error")));

            // The header check above runs first, so API-supplied errors surface as
            // InvalidOperationException rather than HttpRequestException.
            response.EnsureSuccessStatusCode();
        }
    }
}
