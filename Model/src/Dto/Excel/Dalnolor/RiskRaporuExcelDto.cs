/*
 * One row of a risk report spreadsheet that also checks itself. Reading HataMesaji or HataliMi
 * runs a one-time check on DosyaNo and KapanisDurumu, which builds the error text and sets the
 * error flag. Setting HataMesaji marks the row as faulty as well. HukukiDurumu, HataliMi and Sira
 * carry Ignore, so the mapper leaves them out of the columns.
 */
using Ganss.Excel;
using System;

namespace Model.Dto.Excel.Dalnolor
{
    public class RiskRaporuExcelDto 
    {
        [Column("Hata Mesajı")]
        public string HataMesaji
        {
            get
            {
                HatalarTespitEdilmediyseHatalarıTespitEt();
                return hata;
            }
            set
            {
                // Writing any message, even null or empty, marks the row faulty, and the lazy
                // check can still append its own messages afterwards.
                HataliMi = true;
                hata = value;
            }
        }
        
        private string hata;

        [Column("DOSYA NO")]
        public string DosyaNo { get; set; }

        [Ignore]
        public string HukukiDurumu
        {
            get
            {
                // An open case has no closing status: null or empty gives DERDEST, and anything
                // else gives an empty string.
                if (string.IsNullOrEmpty(KapanisDurumu))
                {
                    return "DERDEST";
                }
                return "";
            }
        }

        [Column("KAPANIŞ DURUMU")]
        public string KapanisDurumu { get; set; }

        [Column("AD SOYAD")]
        public string AdSoyad { get; set; }

        [Column("BİRİME ATAMA VEYA DEVIR TARİHİ")]
        public DateTime BirimeAtamaVeyaDevirTarihi { get; set; }

        [Column("DOSYA NUMARASI")]
        public string DosyaNumarasi { get; set; }

        [Column("GÜNCEL BAKİYE TOPLAMI")]
        public decimal GuncelBakiyeToplami { get; set; }

        [Column("İCRA DAİRESİ")]
        public string IcraDairesi { get; set; }

        [Column("MÜŞTERİ NO")]
        public string MusteriNo { get; set; }

        [Column("TCKN")]
        public string Tckn { get; set; }


        [Column("ÜRÜN TİPİ")]
        public string UrunTipi { get; set; }

        [Column("VKN")]
        public string Vkn { get; set; }

        private void HatalarTespitEdilmediyseHatalarıTespitEt()
        { 
            // Runs only once per object, so changing DosyaNo or KapanisDurumu after the first read
            // of HataMesaji or HataliMi does not change the result.
            if(!hatalarTespitEdildiMi)
            {
                if (string.IsNullOrWhiteSpace(DosyaNo))
                {
                    // Appending to a null string leaves a leading space, which Trim removes; when
                    // both checks fail, the text becomes "Dosya No boş olamaz. Dosya Kapalı".
                    hata += " Dosya No boş olamaz.";
                    hata=hata.Trim();
                    HataliMi = true;
                }

                if (!string.IsNullOrWhiteSpace(KapanisDurumu))
                {
                    hata += " Dosya Kapalı";
                    hata=hata.Trim();
                    HataliMi = true;
                } 

                hatalarTespitEdildiMi = true;
            }

        }

        private bool hatalarTespitEdildiMi;

        private bool hataliMi;

        [Ignore]
        public bool HataliMi
        {
            get
            {
                HatalarTespitEdilmediyseHatalarıTespitEt();
                return hataliMi;
            }
            set
            {
                hataliMi = value;
            }
        }

        [Ignore]
        public int Sira { get; set; }
    }
}
