/*
 * Holds a user id and a site id, both starting as empty strings, not null.
 */
namespace SyvaLio.Integration.Weebly.Dto
{
    public class WeeblySettingsDto
    {
        public WeeblySettingsDto()
        {
            UserId = "";
            SiteId = "";
        }
        public string UserId { get; set; }
        public string SiteId { get; set; }
    }
}
