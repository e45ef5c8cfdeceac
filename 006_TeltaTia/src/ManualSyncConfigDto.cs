/*
 * Holds settings for a manual sync: affiliation codes, a window of profile-updated dates and two
 * flags. AffCodes starts as an empty list, and both dates default to DateTime.MinValue.
 */
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    public class ManualSyncConfigDto
    {

        public IEnumerable<string> AffCodes { get; set; }
        public DateTime ProfileUpdatedMin { get; set; }
        public DateTime ProfileUpdatedMax { get; set; }

        public bool SyncMainContacts { get; set; } = false;
        public bool SyncRelatedComProfiles { get; set; } = false;

        public ManualSyncConfigDto()
        {
            AffCodes = new List<string>();
        }
    }
}
