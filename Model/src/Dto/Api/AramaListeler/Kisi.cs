/*
 * One person in a call list: an identifier, an optional transfer number that serializes as null
 * when unset, and a phone list that starts empty.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace Model.Dto.Api.AramaListeler
{
    public class Kisi
    {
        [JsonPropertyName("benzersizKisiId")]
        public string BenzersizKisiId { get; set; }

        [JsonPropertyName("aktarilacakNumara")]
        public long? AktarilacakNumara { get; set; }

        [JsonPropertyName("telefon")]
        public List<Telefon> Telefon  { get; set; } = new List<Telefon>();
    }
}
