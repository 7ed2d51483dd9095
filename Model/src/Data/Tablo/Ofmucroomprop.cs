/*
 * Stores one named text value for a room, keyed by the pair of RoomId and Name, so each room holds
 * one value per name. PropValue is a text column with no length cap here.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofmucroomprop")]
    public class Ofmucroomprop
    {
        [Key]
        [Column("roomID", TypeName = "bigint(20)")]
        public long RoomId { get; set; }

        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }

        [Column("propValue", TypeName = "text")]
        public string PropValue { get; set; }
    }
}
