/*
 * Lists roster groups tied to a node of a service, one row per pairing of node and group. Unlike
 * the other classes here, no property carries a Key attribute.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpubsubnodegroups")]
    public class Ofpubsubnodegroup
    {
        [Column("serviceID")]
        [StringLength(100)]
        public string ServiceId { get; set; }

        [Column("nodeID")]
        [StringLength(100)]
        public string NodeId { get; set; }

        [Column("rosterGroup")]
        [StringLength(100)]
        public string RosterGroup { get; set; }
    }
}
