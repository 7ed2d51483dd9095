/*
 * One row of a phone report spreadsheet, linking a case number to a phone number kept as text,
 * with its type code and type description.
 */
using Ganss.Excel;

namespace Model.Dto.Excel.Dalnolor
{
    public class TelefonRaporu
    {

        [Column("Dosya No")]
        public string DosyaNo { get; set; }

        [Column("Telefon Numarası")]
        public string TelefonNumarasi { get; set; }

        [Column("TELEFON TİPİ")]
        public string TelefonTipi { get; set; }

        [Column("Telefon Tipi Açıklama")]
        public string TelefonTipiAciklama { get; set; }
    }
}
