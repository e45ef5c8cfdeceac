/*
 * A plain holder of four user identity values, using auto-properties with no change notifications.
 */
namespace TeltaTia
{
    public class WC_UserContext
    {
        public int UserNum { get; set; }
        public string UserName { get; set; }
        public string FullName { get; set; }
        public string Email { get; set; }
    }
}
