/*
 * Calls the VoterVoice endpoints to read and save integration settings, list a profile's
 * officials, start a profile sync or contact upsert, and read the last profile update date.
 * HasVoterVoice wraps the settings read and reports whether both the API key and association id
 * are filled. The offices and officials readers send PageNumber and PageSize as 0 in a single
 * request. On a non-success status they throw InvalidOperationException carrying the response
 * body. A null result becomes an empty list.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using TeltaTia;
using TeltaTia.Integration.VoterVoice;
using SyvaLio.Integration.VoterVoice.Dto;

namespace SyvaLio.Integration.VoterVoice
{
    public class VoterVoiceClient : WC_WebServiceClient
    {

        public bool HasVoterVoice()
        {
            bool hasVoterVoice = false;
            // Any failure, including an unreachable service, is caught, so callers get false
            // instead of an exception.
            try
            {
                VoterVoiceSettingsDto settings = GetVoterVoiceSettings();
                // A null settings object throws inside the try and so also yields false.
                if (settings.AssociationId != String.Empty && settings.ApiKey != String.Empty)
                    hasVoterVoice = true;
            }
            catch
            { }

            return hasVoterVoice;
        }

        public List<VoterVoiceProfileReadDto> GetProfileVoterVoiceOfficials(int profileId)
        {
            string getProfileVoterVoiceOfficialsString = $"VoterVoice/Profile/{profileId}/officials";
            List<VoterVoiceProfileReadDto> civicDataOfficialsList = Get<List<VoterVoiceProfileReadDto>>(getProfileVoterVoiceOfficialsString);

            return civicDataOfficialsList;
        }

        public VoterVoiceSettingsDto GetVoterVoiceSettings()
        {
            string getVoterVoiceSettingsApi = $"VoterVoice/Settings";
            VoterVoiceSettingsDto settings = Get<VoterVoiceSettingsDto>(getVoterVoiceSettingsApi);

            return settings;
        }

        public int UpsertVoterVoiceSettings(VoterVoiceSettingsDto settings)
        {
            string uspertVoterVoiceSettingsApi = $"VoterVoice/Settings";
            // Returns whatever int the service sends back for the saved settings.
            int rowId = Post<VoterVoiceSettingsDto, int>(uspertVoterVoiceSettingsApi, settings);

            return rowId;
        }

        public void SyncVoterVoiceProfiles(VoterVoiceSyncConfigDto config)
        {
            string syncVoterVoiceProfilesApi = $"VoterVoice/Sync";
            Post<VoterVoiceSyncConfigDto>(syncVoterVoiceProfilesApi, config);
        }

        public void UpserVoterVoiceContacts(VoterVoiceUpsertContactRequestDto config)
        {
            string syncVoterVoiceProfilesApi = $"VoterVoice/Contacts/Upsert";
            Post<VoterVoiceUpsertContactRequestDto>(syncVoterVoiceProfilesApi, config);
        }

        public DateTime GetLastProfileUpdatedDate()
        {
            string getLastProfileUpdatedDateApi = $"VoterVoice/LastProfileUpdatedDate";
            DateTime settings = Get<DateTime>(getLastProfileUpdatedDateApi);

            return settings;
        }

        public IEnumerable<WC_Office> GetAllOffices()
        {
            // Only this one request is made, so whatever it returns is the whole list.
            var task = HttpClient.GetAsync(GetFullRequestURL("VoterVoice/Offices") + "?PageNumber=0&PageSize=0");
            var result = task.Result;
            // The status is checked here directly, and the response body text becomes the
            // exception message.
            if (!result.IsSuccessStatusCode) throw new InvalidOperationException(result.Content.ReadAsStringAsync().Result);

            var searchResultTask = result.Content.ReadAsAsync<WC_SearchResult<IEnumerable<WC_Office>>>();
            var searchResult = searchResultTask.Result;
            // A missing body or a null Result gives an empty list, so callers can enumerate
            // without null checks.
            if (searchResult == null || searchResult.Result == null) return new List<WC_Office>();

            return searchResult.Result;
        }

        public IEnumerable<WC_Official> GetAllOfficials()
        {
            var task = HttpClient.GetAsync(GetFullRequestURL("VoterVoice/Officials") + "?PageNumber=0&PageSize=0");
            var result = task.Result;
            if (!result.IsSuccessStatusCode) throw new InvalidOperationException(result.Content.ReadAsStringAsync().Result);

            var searchResultTask = result.Content.ReadAsAsync<WC_SearchResult<IEnumerable<WC_Official>>>();
            var searchResult = searchResultTask.Result;
            if (searchResult == null || searchResult.Result == null) return new List<WC_Official>();

            return searchResult.Result;
        }

        public Tuple<IEnumerable<WC_Office>, IEnumerable<WC_Official>> GetAllOfficesAndOfficials()
        {
            // Both requests start before either result is read, so they run at the same time and
            // the wait is roughly that of the slower one.
            var taskOffices = HttpClient.GetAsync(GetFullRequestURL("VoterVoice/Offices") + "?PageNumber=0&PageSize=0");
            var taskOfficials = HttpClient.GetAsync(GetFullRequestURL("VoterVoice/Officials") + "?PageNumber=0&PageSize=0");
            var resultOffices = taskOffices.Result;
            var resultOfficials = taskOfficials.Result;

            // Status checks run only after both responses arrive; if both fail, the offices error
            // is thrown.
            if (!resultOffices.IsSuccessStatusCode) throw new InvalidOperationException(resultOffices.Content.ReadAsStringAsync().Result);
            if (!resultOfficials.IsSuccessStatusCode) throw new InvalidOperationException(resultOfficials.Content.ReadAsStringAsync().Result);

            var searchResultOfficesTask = resultOffices.Content.ReadAsAsync<WC_SearchResult<IEnumerable<WC_Office>>>();
            var searchResultOfficialsTask = resultOfficials.Content.ReadAsAsync<WC_SearchResult<IEnumerable<WC_Official>>>();

            var searchResultOffices = searchResultOfficesTask.Result;
            var searchResultOfficials = searchResultOfficialsTask.Result;

            // Both start as empty lists and are replaced only when the matching result is present.
            IEnumerable<WC_Office> offices = new List<WC_Office>();
            IEnumerable<WC_Official> officials = new List<WC_Official>();

            if (searchResultOffices != null && searchResultOffices.Result != null) offices = searchResultOffices.Result;
            if (searchResultOfficials != null && searchResultOfficials.Result != null) officials = searchResultOfficials.Result;

            return new Tuple<IEnumerable<WC_Office>, IEnumerable<WC_Official>>(offices, officials);
        }
    }
}
