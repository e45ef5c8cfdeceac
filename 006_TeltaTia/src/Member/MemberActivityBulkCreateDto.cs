using System;
using System.Collections.Generic;

namespace TeltaTia.Member
{
    /// <summary>
    /// One member activity of the given type and date to create for each of the profiles.
    /// </summary>
    public class MemberActivityBulkCreateDto
    {
        public List<int> ProfileIds { get; set; } = new List<int>();
        public int MemberActivityTypeId { get; set; }
        public DateTime MemberActivityDate { get; set; }
    }
}
