/*
 * Carries one export row as plain properties, most of them passed through exactly as they are
 * assigned. The six phone properties work differently: each keeps its raw value in a private field
 * and runs it through one shared helper every time it is read. Anything that reads the properties
 * therefore sees the cleaned number, while the stored value stays untouched. Because the six
 * getters share that helper, changing its rules changes every phone column at once.
 */
using Ganss.Excel;
using System;

namespace Model.Dto.Excel.Asistan
{
    /// <summary>
    /// Export row. There are no Column attributes, so property names are the headers.
    /// </summary>
    public class AsistanExcelDto
    {
        public string KurumAdi { get; set; }
        public string FoyNo { get; set; }
        public string HukukiDurumu { get; set; }
        public string IcraDairesi { get; set; }
        public string EsasNo { get; set; }
        public string UyapSorgulandi { get; set; }
        public DateTime? DosyaTarihi { get; set; }
        public string DosyaTuru { get; set; }
        public string BorcluTuru { get; set; }
        public string MusteriNo { get; set; }
        public string AdiSoyadi { get; set; }
        public string TcKimlikNo { get; set; }
        public DateTime? DogumTarihi { get; set; }
        public string BabaAdi { get; set; }
        public string AnaAdi { get; set; }
        public string Sehir { get; set; }

        /// <summary>
        /// Holds the value exactly as it was assigned. The getter normalises it, not the setter, so
        /// a value that is set and then read back can come out as a different string.
        /// </summary>
        private string cepTelefonu;
        public string CepTelefonu
        {
            get
            {
                // The getter returns the normalised value without storing it, so repeated reads are idempotent.
                // Only 11-char values survive unchanged.
                return TelefonNumarasınıNormalleştir(cepTelefonu);
            }
            set
            {
                cepTelefonu = value;
            }
        }

        /// <summary>
        /// Spaces are stripped, then the last 11 chars
        /// are kept, e.g. "90 532 123 45 67" -&gt; "05321234567". Only one 0 is added, so
        /// "5321234567" -&gt; "05321234567". Null and whitespace are returned as given.
        /// </summary>
        private string TelefonNumarasınıNormalleştir(string telefonNumarasi)
        {
            if(!string.IsNullOrWhiteSpace(telefonNumarasi))
            {
                // Only ordinary spaces are removed. Dashes, brackets, plus signs and tabs stay in
                // place and count toward the length checks below.
                telefonNumarasi=telefonNumarasi.Replace(" ", "");
                // A value still shorter than 10 chars stays under 11 after the single 0 is added.
                if(telefonNumarasi.Length>11)
                {
                    // Keeps the rightmost 11 chars. For example, "+90 532 123 45 67" becomes
                    // "+905321234567" (13 chars) and then "05321234567".
                    telefonNumarasi=telefonNumarasi.Substring(telefonNumarasi.Length-11,11);
                }
                else if(telefonNumarasi.Length<11)
                {
                    // A 10-char value such as "5321234567" reaches exactly 11 here. A value of
                    // exactly 11 chars skips both branches and is returned unchanged.
                    telefonNumarasi="0"+telefonNumarasi;
                }
            }
            return telefonNumarasi;
        }

        private string isTelefonu;
        public string IsTelefonu 
        {
            get
            {
                // Uses the same helper as CepTelefonu, so the work phone follows the same
                // space-stripping and 11-char rule.
                return TelefonNumarasınıNormalleştir(isTelefonu);
            }
            set
            {
                isTelefonu = value;
            }
        }

        private string evTelefonu;
        public string EvTelefonu
        {
            get
            {
                return TelefonNumarasınıNormalleştir(evTelefonu);
            }
            set
            {
                evTelefonu = value;
            }
        }
        /// <summary>
        /// Only the relative's phone is normalised. This name field is written exactly as it was
        /// assigned.
        /// </summary>
        public string BirinciYakini { get; set; }

        private string birinciYakiniTelefon;
        public string BirinciYakiniTelefon
        {
            get
            {
                return TelefonNumarasınıNormalleştir(birinciYakiniTelefon);
            }
            set
            {
                birinciYakiniTelefon = value;
            }
        }
        public string IkinciYakini { get; set; }

        private string ikinciYakiniTelefon;
        public string IkinciYakiniTelefon
        {
            get
            {
                return TelefonNumarasınıNormalleştir(ikinciYakiniTelefon);
            }
            set
            {
                ikinciYakiniTelefon = value;
            }
        }
        public string UcuncuYakini { get; set; }

        private string ucuncuYakiniTelefon;

        public string UcuncuYakiniTelefon
        {
            get
            {
                return TelefonNumarasınıNormalleştir(ucuncuYakiniTelefon);
            }
            set
            {
                ucuncuYakiniTelefon = value;
            }
        }
        public string Barkod { get; set; }
        public string TebligatDurumu { get; set; }
        /// <summary>
        /// Non-nullable, unlike the other dates here, so it defaults to DateTime.MinValue.
        /// </summary>
        public DateTime TebligatTarihi { get; set; }
        public string GelistirmeSonucu { get; set; }
        /// <summary>
        /// Unlike DosyaTarihi and DogumTarihi, this date is kept as text, as KapanmaTarihi is. No
        /// parsing or formatting happens, so the caller's format passes straight through.
        /// </summary>
        public string SonrakiAramaTarihi { get; set; }
        public string Agent { get; set; }
        /// <summary>
        /// Non-nullable, so a row built without a debt amount carries 0 rather than an empty value.
        /// </summary>
        public decimal BorcTutari { get; set; }
        public string KapanmaTarihi { get; set; }
        public string EkAlan1 { get; set; }
        public string EkAlan2 { get; set; }
        public string EkAlan3 { get; set; }
        public string Not { get; set; }

        /// <summary>
        /// Holds 0 unless the caller assigns it, because nothing in this class sets it.
        /// </summary>
        public int Sira { get; set; }
    }
}
