/*
 * One row of an address report spreadsheet, mapped by the Ganss.Excel mapper through the Column
 * headers shown; the birth date is nullable, so an empty cell can stay empty.
 */
using Ganss.Excel;
using System;

namespace Model.Dto.Excel.Dalnolor
{
    public class AdresRaporu
    {
        [Column("Adres Tipi")]
        public string AdresTipi { get; set; }

        [Column("Adresi")]
        public string Adresi { get; set; }

        [Column("Baba Adı")]
        public string BabaAdi { get; set; }

        [Column("Doğum Tarihi")]
        public DateTime? DogumTarihi { get; set; }

        [Column("Dosya Kapak Adı")]
        public string DosyaKapakAdi { get; set; }

        [Column("Dosya No")]
        public string DosyaNo { get; set; }

        [Column("İl")]
        public string Il { get; set; }

        [Column("İlçe")]
        public string Ilce { get; set; }

    }
}
