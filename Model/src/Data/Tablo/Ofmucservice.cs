/*
 * Describes one service row. Unlike the room table, Subdomain alone is the key, while ServiceId is
 * an ordinary bigint column with no key or uniqueness mark in this class.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofmucservice")]
    public class Ofmucservice
    {
        [Column("serviceID", TypeName = "bigint(20)")]
        public long ServiceId { get; set; }

        [Key]
        [Column("subdomain")]
        public string Subdomain { get; set; }

        [Column("description")]
        [StringLength(255)]
        public string Description { get; set; }

        [Column("isHidden", TypeName = "tinyint(4)")]
        public sbyte IsHidden { get; set; }
    }
}
