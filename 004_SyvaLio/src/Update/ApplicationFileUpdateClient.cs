/*
 * Reads update metadata and downloads update files from the service's evrator routes. There is one
 * parallel set of methods for each of the release, beta and alpha channels. For each channel,
 * callers can list its application files, read its smart client version string, and fetch one
 * file's metadata by name or the updater's metadata. They can also download a named file or the
 * updater to a local path through the inherited GetFile. The channel is fixed by which method is
 * called, and only the route segment differs between the three sets.
 */
using System.Collections.Generic;
using TeltaTia.Update;

namespace SyvaLio.Update
{
    public class ApplicationFileUpdateClient : WC_WebServiceClient
    {
        public List<WC_EvratorApplicationFileDto> GetReleaseApplicationFiles()
        {
            var result = new List<WC_EvratorApplicationFileDto>();

            // Returns the list that Get deserializes from the release listing route.
            result = Get<List<WC_EvratorApplicationFileDto>>("evrator/releasefiles");

            return result;
        }

        public List<WC_EvratorApplicationFileDto> GetBetaApplicationFiles()
        {
            var result = new List<WC_EvratorApplicationFileDto>();

            result = Get<List<WC_EvratorApplicationFileDto>>("evrator/betafiles");

            return result;
        }

        public List<WC_EvratorApplicationFileDto> GetAlphaApplicationFiles()
        {
            var result = new List<WC_EvratorApplicationFileDto>();

            result = Get<List<WC_EvratorApplicationFileDto>>("evrator/alphafiles");

            return result;
        }

        public string GetReleaseVersion()
        {
            // Returns the version exactly as the service sends it, as a string with no parsing.
            return Get<string>("evrator/release/smartclient/version");
        }

        public string GetBetaVersion()
        {
            return Get<string>("evrator/beta/smartclient/version");
        }

        public string GetAlphaVersion()
        {
            return Get<string>("evrator/alpha/smartclient/version");
        }

        public WC_EvratorApplicationFileDto GetReleaseApplicationFile(string fileName)
        {
            // Dots in the name become '|' before it goes into the route, so "App.Core.dll" becomes
            // evrator/releasefiles/App|Core|dll. A null fileName throws NullReferenceException
            // from Replace before any request is made.
            var result = Get<WC_EvratorApplicationFileDto>("evrator/releasefiles/" + fileName.Replace(".", "|"));

            return result;
        }

        public WC_EvratorApplicationFileDto GetReleaseUpdaterFile()
        {
            // The fixed segment "updater" selects the updater file instead of a named application
            // file.
            var result = Get<WC_EvratorApplicationFileDto>("evrator/releasefiles/updater");

            return result;
        }

        public WC_EvratorApplicationFileDto GetBetaApplicationFile(string fileName)
        {
            // Uses the same dot-to-'|' mapping as GetReleaseApplicationFile, against the beta
            // files route.
            var result = Get<WC_EvratorApplicationFileDto>("evrator/betafiles/" + fileName.Replace(".", "|"));

            return result;
        }

        public WC_EvratorApplicationFileDto GetBetaUpdaterFile()
        {
            var result = Get<WC_EvratorApplicationFileDto>("evrator/betafiles/updater");

            return result;
        }

        public WC_EvratorApplicationFileDto GetAlphaApplicationFile(string fileName)
        {
            // Uses the same dot-to-'|' mapping as GetReleaseApplicationFile, against the alpha
            // files route.
            var result = Get<WC_EvratorApplicationFileDto>("evrator/alphafiles/" + fileName.Replace(".", "|"));

            return result;
        }

        public WC_EvratorApplicationFileDto GetAlphaUpdaterFile()
        {
            var result = Get<WC_EvratorApplicationFileDto>("evrator/alphafiles/updater");

            return result;
        }

        public void DownloadReleaseApplicationFile(string urlSafeFileName, string localFilePath)
        {
            // The name is placed in the route unchanged, with no dot replacement here, so the
            // caller must pass it already in the form the route expects. The route ends in
            // /Download, and GetFile receives localFilePath as the target.
            GetFile("evrator/releasefiles/" + urlSafeFileName + "/Download", localFilePath);
        }

        public void DownloadReleaseUpdaterFile(string localFilePath)
        {
            // Downloads use the same fixed "updater" segment as GetReleaseUpdaterFile, followed by
            // /Download.
            GetFile("evrator/releasefiles/updater/Download", localFilePath);
        }

        public void DownloadBetaApplicationFile(string urlSafeFileName, string localFilePath)
        {
            GetFile("evrator/betafiles/" + urlSafeFileName + "/Download", localFilePath);
        }

        public void DownloadBetaUpdaterFile(string localFilePath)
        {
            GetFile("evrator/betafiles/updater/Download", localFilePath);
        }

        public void DownloadAlphaApplicationFile(string urlSafeFileName, string localFilePath)
        {
            GetFile("evrator/alphafiles/" + urlSafeFileName + "/Download", localFilePath);
        }

        public void DownloadAlphaUpdaterFile(string localFilePath)
        {
            GetFile("evrator/alphafiles/updater/Download", localFilePath);
        }

    }
}
