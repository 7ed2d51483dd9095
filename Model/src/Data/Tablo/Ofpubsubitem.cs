/*
 * Stores one item of a node, keyed by ServiceId, NodeId and Id, so an Id need only be unique
 * within its node. Payload uses mediumtext, a larger type than the text columns elsewhere, and Jid
 * is capped at 255 characters.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpubsubitem")]
    public class Ofpubsubitem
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
        [Column("id")]
        [StringLength(100)]
        public string Id { get; set; }

        [Column("jid")]
        [StringLength(255)]
        public string Jid { get; set; }

        [Column("creationDate")]
        [StringLength(15)]
        public string CreationDate { get; set; }

        [Column("payload", TypeName = "mediumtext")]
        public string Payload { get; set; }
    }
}
