/*
 * Reads dates as Unix epoch seconds into UTC DateTime values and writes them back as ISO 8601
 * text.
 */
using System;
using Newtonsoft.Json;

namespace Belbenix.Integration.Bigcommerce.JsonConverters
{
    public class BigcommerceDateTimeConverter : JsonConverter 
    {
        public override bool CanConvert(Type objectType)
        {
            return objectType == typeof(DateTime);
        }

        public override object ReadJson(JsonReader reader, Type objectType, object existingValue, JsonSerializer serializer)
        {
            // Assumes an integer token, which Json.NET reads as a long; for example, 86400 becomes
            // 1970-01-02 00:00 UTC.
            var epoch = (long)reader.Value;

            return new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddSeconds(epoch);
        }

        public override void WriteJson(JsonWriter writer, object value, JsonSerializer serializer)
        {
            new Newtonsoft.Json.Converters.IsoDateTimeConverter().WriteJson(writer, value, serializer);
        }
    }
}
