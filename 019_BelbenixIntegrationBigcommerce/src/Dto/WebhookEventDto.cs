/*
 * Shapes an incoming webhook notification: the store, producer, scope and hash, plus a nested data
 * object holding a type string and a numeric id.
 */
namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class WebhookEventDto
    {
        public int store_id { get; set; }

        public string producer { get; set; }
        public string scope { get; set; }
        public WebhookEventDataDto data { get; set; }
        public string hash { get; set; }
    }

    public class WebhookEventDataDto
    {
        public string type { get; set; }
        /// <summary>
        /// The id is an int, so a payload without an id deserializes as 0.
        /// </summary>
        public int id { get; set; }
    }
}
