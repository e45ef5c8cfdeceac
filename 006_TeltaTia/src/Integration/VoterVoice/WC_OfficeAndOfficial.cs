namespace TeltaTia.Integration.VoterVoice
{
    /// <summary>
    /// An elected office from VoterVoice; lists show electedBodyAndDistrict and keep OfficeUniqueId.
    /// The lower-case names are those of the VoterVoice data.
    /// </summary>
    public class WC_Office
    {
        public string OfficeUniqueId { get; set; }
        public string electedBodyAndDistrict { get; set; }
    }

    /// <summary>
    /// An elected official from VoterVoice; lists show displayName and keep OfficialUniqueId.
    /// </summary>
    public class WC_Official
    {
        public string OfficialUniqueId { get; set; }
        public string displayName { get; set; }
    }
}
