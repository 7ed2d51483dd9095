/*
 * Links a Jid to a node of a service through an Affiliation string of up to 10 characters. The key
 * spans ServiceId, NodeId and Jid, so a Jid has one affiliation per node; Jid has no length cap in
 * this class.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpubsubaffiliation")]
    public class Ofpubsubaffiliation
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

        [Column("affiliation")]
        [StringLength(10)]
        public string Affiliation { get; set; }
    }
}
