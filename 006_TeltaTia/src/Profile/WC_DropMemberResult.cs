using System.Collections.Generic;

namespace TeltaTia.Profile
{
    /// <summary>
    /// Severity of a result message; a higher value is more severe.
    /// </summary>
    public enum ResultMessageTypeEnum
    {
        Message = 0,
        Warning = 1,
        Error_Severity = 2
    }

    public class WC_ResultMessage
    {
        public string Message { get; set; }
        public ResultMessageTypeEnum MessageType { get; set; }
    }

    /// <summary>
    /// Outcome of dropping a member: Success, and what the drop reported on the way.
    /// </summary>
    public class WC_DropMemberResult
    {
        public bool Success { get; set; }
        public List<WC_ResultMessage> ResultMessages { get; set; } = new List<WC_ResultMessage>();
    }

    /// <summary>
    /// The profile access that a portal link's guid grants.
    /// </summary>
    public class ProfileAccessGuidDto
    {
    }

    /// <summary>
    /// A profile that a portal user may switch to.
    /// </summary>
    public class ProfilePortalSwitchingAccessDto
    {
    }
}
