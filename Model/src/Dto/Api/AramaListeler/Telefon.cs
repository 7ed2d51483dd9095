/*
 * One phone number of a person; the priority is a byte, so it ranges from 0 to 255.
 */
using System.Text.Json.Serialization;

namespace Model.Dto.Api.AramaListeler
{
    public class Telefon
    {
        [JsonPropertyName("numara")]
        public long Numara { get; set; }

        [JsonPropertyName("oncelik")]
        public byte Oncelik { get; set; }
    }
}
