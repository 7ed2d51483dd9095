/*
 * Holds default node settings per service, one row for each Leaf value under a ServiceId. Flags
 * are stored as sbyte, size and count limits as int, and model and policy choices as short
 * strings.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpubsubdefaultconf")]
    public class Ofpubsubdefaultconf
    {
        [Key]
        [Column("serviceID")]
        [StringLength(100)]
        public string ServiceId { get; set; }

        /// <summary>
        /// Leaf is part of the key together with ServiceId, so a service can keep separate defaults
        /// for each Leaf value. As an sbyte it is not limited to two values.
        /// </summary>
        [Key]
        [Column("leaf", TypeName = "tinyint(4)")]
        public sbyte Leaf { get; set; }

        [Column("deliverPayloads", TypeName = "tinyint(4)")]
        public sbyte DeliverPayloads { get; set; }

        /// <summary>
        /// These int limits are non-nullable here, unlike the matching columns of the node table,
        /// so every row read through this class carries a number for them.
        /// </summary>
        [Column("maxPayloadSize", TypeName = "int(11)")]
        public int MaxPayloadSize { get; set; }

        [Column("persistItems", TypeName = "tinyint(4)")]
        public sbyte PersistItems { get; set; }

        [Column("maxItems", TypeName = "int(11)")]
        public int MaxItems { get; set; }

        [Column("notifyConfigChanges", TypeName = "tinyint(4)")]
        public sbyte NotifyConfigChanges { get; set; }

        [Column("notifyDelete", TypeName = "tinyint(4)")]
        public sbyte NotifyDelete { get; set; }

        [Column("notifyRetract", TypeName = "tinyint(4)")]
        public sbyte NotifyRetract { get; set; }

        [Column("presenceBased", TypeName = "tinyint(4)")]
        public sbyte PresenceBased { get; set; }

        [Column("sendItemSubscribe", TypeName = "tinyint(4)")]
        public sbyte SendItemSubscribe { get; set; }

        /// <summary>
        /// PublisherModel, AccessModel, ReplyPolicy and AssociationPolicy are free strings capped
        /// at 15 or 10 characters. No set of allowed values is enforced in this class.
        /// </summary>
        [Column("publisherModel")]
        [StringLength(15)]
        public string PublisherModel { get; set; }

        [Column("subscriptionEnabled", TypeName = "tinyint(4)")]
        public sbyte SubscriptionEnabled { get; set; }

        [Column("accessModel")]
        [StringLength(10)]
        public string AccessModel { get; set; }

        [Column("language")]
        [StringLength(255)]
        public string Language { get; set; }

        [Column("replyPolicy")]
        [StringLength(15)]
        public string ReplyPolicy { get; set; }

        [Column("associationPolicy")]
        [StringLength(15)]
        public string AssociationPolicy { get; set; }

        [Column("maxLeafNodes", TypeName = "int(11)")]
        public int MaxLeafNodes { get; set; }
    }
}
