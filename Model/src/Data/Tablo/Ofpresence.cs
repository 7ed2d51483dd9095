/*
 * Holds one row per Username, since that is the sole key. Each row has a text presence value and a
 * 15-character date string that this class neither parses nor validates.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpresence")]
    public class Ofpresence
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }

        [Column("offlinePresence", TypeName = "text")]
        public string OfflinePresence { get; set; }

        [Column("offlineDate")]
        [StringLength(15)]
        public string OfflineDate { get; set; }
    }
}
