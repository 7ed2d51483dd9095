/*
 * Request body for adding a call list, serialized with System.Text.Json under the camelCase names
 * in the attributes; it carries the list's settings, its date range and the people to call, each
 * with their own phone numbers.
 */
using System;
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace Model.Dto.Api.AramaListeler
{
    public class AramaListeEkleApiDto
    {
        [JsonPropertyName("ad")]
        public string Ad { get; set; }

        [JsonPropertyName("aktif")]
        public bool Aktif { get; set; }

        [JsonPropertyName("tamamlandi")]
        public bool Tamamlandi { get; set; }

        [JsonPropertyName("baslangicTarih")]
        public DateTime BaslangicTarih { get; set; }
        
        [JsonPropertyName("bitisTarih")]
        public DateTime BitisTarih { get; set; }

        [JsonPropertyName("sesKaydiId")]
        public string SesKaydiId { get; set; }

        [JsonPropertyName("kanalSayisi")]
        public int KanalSayisi { get; set; }

        [JsonPropertyName("denemeSayisi")]
        public int DenemeSayisi { get; set; }

        [JsonPropertyName("aramaTip")]
        public int AramaTip { get; set; }

        [JsonPropertyName("cikisHatti")]
        public string CikisHatti { get; set; }

        [JsonPropertyName("numara")]
        public long Numara { get; set; }

        /// <summary>
        /// Starts as an empty list, so an object built in code serializes an empty array rather
        /// than null unless something assigns null.
        /// </summary>
        [JsonPropertyName("kisi")]
        public List<Kisi> Kisi { get; set; } = new List<Kisi>();
    }

}
