/*
 * Data carriers for the VoterVoice integration: an official linked to a profile, the integration
 * settings, a sync request and a contact upsert request. The first three constructors set strings
 * to empty, numbers to zero, flags to false, lists to empty and dates to today. Fresh instances of
 * those three therefore hold no null strings or lists.
 */
using System;
using System.Collections.Generic;

namespace SyvaLio.Integration.VoterVoice.Dto
{
    /// <summary>
    /// One official, office and district linked to a profile, as read from the profile officials
    /// endpoint. Every id field starts at 0 and every text field starts empty.
    /// </summary>
    public class VoterVoiceProfileReadDto
    {
        public int ProfileId { get; set; }
        public string Name { get; set; }
        public string Government { get; set; }
        public int GovernmentUniqueId { get; set; }
        public string OfficialDisplayName { get; set; }
        public string OfficialFullDisplayName { get; set; }
        public string OfficialPhotoUrl { get; set; }
        public string OfficialParty { get; set; }
        public string OfficialTitle { get; set; }
        public int OfficialPoliticianId { get; set; }
        public int OfficialUniqueId { get; set; }
        public string OfficeElectedBody { get; set; }
        public string OfficeElectoralDistrict { get; set; }
        public string OfficeConstituency { get; set; }
        public int OfficeUniqueId { get; set; }
        public string District { get; set; }
        public int DistrictUniqueId { get; set; }

        /// <summary>
        /// Each of the seventeen properties is set here, so serializing a fresh instance writes
        /// empty strings rather than nulls.
        /// </summary>
        public VoterVoiceProfileReadDto()
        {
            ProfileId = 0;
            Name = "";
            Government = "";
            GovernmentUniqueId = 0;
            OfficialUniqueId = 0;
            OfficeElectedBody = "";
            OfficeElectoralDistrict = "";
            OfficeConstituency = "";
            OfficeUniqueId = 0;
            District = "";
            DistrictUniqueId = 0;
            OfficialDisplayName = "";
            OfficialFullDisplayName = "";
            OfficialPhotoUrl = "";
            OfficialParty = "";
            OfficialTitle = "";
            OfficialPoliticianId = 0;
        }
    }

    /// <summary>
    /// Integration settings. VoterVoiceClient.HasVoterVoice reports the integration as present only
    /// when both ApiKey and AssociationId differ from the empty string.
    /// </summary>
    public class VoterVoiceSettingsDto
    {
        public string ApiKey { get; set; }
        public string AssociationId { get; set; }
        public bool SyncMembers { get; set; }
        public bool SyncProfilesRelatedToMembers { get; set; }
        public bool SyncAffiliationCodes { get; set; }
        public List<string> AffCodesToSync { get; set; }
        public string ChangedBy { get; set; }
        public bool DailyPartialSync { get; set; }

        /// <summary>
        /// The empty key and id make a fresh instance read as not configured to HasVoterVoice.
        /// DailyPartialSync is not set here and keeps its default of false.
        /// </summary>
        public VoterVoiceSettingsDto()
        {
            ApiKey = "";
            AssociationId = "";
            SyncMembers = false;
            SyncProfilesRelatedToMembers = false;
            SyncAffiliationCodes = false;
            AffCodesToSync = new List<string>();
            ChangedBy = "";
        }
    }

    /// <summary>
    /// Options sent with a sync request: a date range for last-changed profiles, specific profile
    /// ids, and flags for a full update and for contact handling.
    /// </summary>
    public class VoterVoiceSyncConfigDto
    {
        public string NotifyEmail { get; set; }
        public string ChangedBy { get; set; }
        public bool LastChangedSearch { get; set; }
        public DateTime LastChangedStartDate { get; set; }
        public DateTime LastChangedEndDate { get; set; }
        public List<int> SpecificProfileIds { get; set; }
        public bool CompleteUpdate { get; set; }
        public bool SyncContacs { get; set; }
        public bool DeleteMissingContacts { get; set; }

        /// <summary>
        /// Both date bounds start at DateTime.Today, which is midnight of the current local day, so
        /// one range is ready without setting dates.
        /// </summary>
        public VoterVoiceSyncConfigDto()
        {
            NotifyEmail = "";
            ChangedBy = "";
            SpecificProfileIds = new List<int>();
            LastChangedSearch = false;
            LastChangedStartDate = DateTime.Today;
            LastChangedEndDate = DateTime.Today;
            CompleteUpdate = false;
            SyncContacs = false;
            DeleteMissingContacts = false;
        }
    }

	/// <summary>
	/// Body of the contact upsert request. It has no constructor, so ProfileIds stays null until it
	/// is assigned.
	/// </summary>
	public class VoterVoiceUpsertContactRequestDto
	{
		public IEnumerable<int> ProfileIds { get; set; }
		public bool DeleteMissing { get; set; }
	}
}
