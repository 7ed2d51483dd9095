/*
 * Links a Jid to a node of a service with an AssociationType string of up to 20 characters. The
 * three-part key of ServiceId, NodeId and Jid allows one association per Jid per node.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpubsubnodejids")]
    public class Ofpubsubnodejid
    {
        [Key]
        [Column("serviceID")]
        [StringLength(100)]
        public string ServiceId { get; set; }

        [Key]
        [Column("nodeID")]
        [StringLength(100)]
        public string NodeId { get; set; }

        [Key]
        [Column("jid")]
        public string Jid { get; set; }

        [Column("associationType")]
        [StringLength(20)]
        public string AssociationType { get; set; }
    }
}
