/*
 * Holds one subscription to a node, keyed by ServiceId, NodeId and Id. Jid and Owner are separate
 * 255-character strings. Delivery options are split between sbyte flags, an int frequency and
 * short text fields.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpubsubsubscription")]
    public class Ofpubsubsubscription
    {
        [Key]
        [Column("serviceID")]
        [StringLength(100)]
        public string ServiceId { get; set; }

        [Key]
        [Column("nodeID")]
        [StringLength(100)]
        public string NodeId { get; set; }

        /// <summary>
        /// Because Id is part of the key, the same Jid can hold several subscriptions on one node
        /// as long as their Id values differ.
        /// </summary>
        [Key]
        [Column("id")]
        [StringLength(100)]
        public string Id { get; set; }

        [Column("jid")]
        [StringLength(255)]
        public string Jid { get; set; }

        [Column("owner")]
        [StringLength(255)]
        public string Owner { get; set; }

        [Column("state")]
        [StringLength(15)]
        public string State { get; set; }

        [Column("deliver", TypeName = "tinyint(4)")]
        public sbyte Deliver { get; set; }

        [Column("digest", TypeName = "tinyint(4)")]
        public sbyte Digest { get; set; }

        [Column("digest_frequency", TypeName = "int(11)")]
        public int DigestFrequency { get; set; }

        /// <summary>
        /// Expire is a 15-character string like the date columns elsewhere, and it is not parsed in
        /// this class.
        /// </summary>
        [Column("expire")]
        [StringLength(15)]
        public string Expire { get; set; }

        [Column("includeBody", TypeName = "tinyint(4)")]
        public sbyte IncludeBody { get; set; }

        [Column("showValues")]
        [StringLength(30)]
        public string ShowValues { get; set; }

        [Column("subscriptionType")]
        [StringLength(10)]
        public string SubscriptionType { get; set; }

        /// <summary>
        /// SubscriptionDepth is a tinyint held in sbyte, so -128 to 127, while SubscriptionType is
        /// a string of up to 10 characters. Neither is checked against a set of allowed values
        /// here.
        /// </summary>
        [Column("subscriptionDepth", TypeName = "tinyint(4)")]
        public sbyte SubscriptionDepth { get; set; }

        [Column("keyword")]
        [StringLength(200)]
        public string Keyword { get; set; }
    }
}
