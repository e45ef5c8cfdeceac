/*
 * Describes a webhook registration: its scope, destination, owning store and client, and whether
 * it is active. The created_at and updated_at timestamps are read and written through
 * BigcommerceDateTimeConverter instead of the default DateTime handling.
 */
using Newtonsoft.Json;
using System;
using Belbenix.Integration.Bigcommerce.JsonConverters;

namespace Belbenix.Integration.Bigcommerce.Dto
{
    public class WebhookDto
    {
        public int id { get; set; }
        public string store_hash { get; set; }
        public string client_id { get; set; }
        public string scope { get; set; }
        public string destination { get; set; }

        /// <summary>
        /// Both timestamp properties must keep this attribute, or Json.NET would fall back to its
        /// default date format.
        /// </summary>
        [JsonConverter(typeof(BigcommerceDateTimeConverter))]
        public DateTime created_at { get; set; }

        [JsonConverter(typeof(BigcommerceDateTimeConverter))]
        public DateTime updated_at { get; set; }

        public bool is_active { get; set; }
    }
}
