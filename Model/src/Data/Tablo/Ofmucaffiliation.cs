/*
 * Maps ofmucaffiliation rows keyed on RoomId and Jid together. Affiliation is a signed tinyint
 * read as sbyte, so its values run from -128 to 127.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofmucaffiliation")]
    public class Ofmucaffiliation
    {
        [Key]
        [Column("roomID", TypeName = "bigint(20)")]
        public long RoomId { get; set; }
        [Key]
        [Column("jid", TypeName = "text")]
        public string Jid { get; set; }
        [Column("affiliation", TypeName = "tinyint(4)")]
        public sbyte Affiliation { get; set; }
    }
}
