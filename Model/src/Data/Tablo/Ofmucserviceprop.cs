/*
 * Holds named text values per service, keyed by ServiceId and Name. It mirrors the room property
 * table but is tied to ServiceId instead of RoomId.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofmucserviceprop")]
    public class Ofmucserviceprop
    {
        [Key]
        [Column("serviceID", TypeName = "bigint(20)")]
        public long ServiceId { get; set; }

        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }

        [Column("propValue", TypeName = "text")]
        public string PropValue { get; set; }
    }
}
