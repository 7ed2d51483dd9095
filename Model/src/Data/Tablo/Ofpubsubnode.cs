/*
 * Describes one node of a service, identified by ServiceId and NodeId together. It carries its own
 * copy of the settings found in the default configuration table. It adds node-only fields such as
 * Parent, Creator, the XSLT names and descriptive text.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofpubsubnode")]
    public class Ofpubsubnode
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
        /// Leaf here is an ordinary column, not part of the key, so each node stores a single Leaf
        /// value. The default configuration table, by contrast, keys on Leaf.
        /// </summary>
        [Column("leaf", TypeName = "tinyint(4)")]
        public sbyte Leaf { get; set; }

        [Column("creationDate")]
        [StringLength(15)]
        public string CreationDate { get; set; }

        [Column("modificationDate")]
        [StringLength(15)]
        public string ModificationDate { get; set; }

        /// <summary>
        /// Parent is a string of up to 100 characters, the same cap as NodeId. No foreign key or
        /// navigation property is declared for it in this class.
        /// </summary>
        [Column("parent")]
        [StringLength(100)]
        public string Parent { get; set; }

        [Column("deliverPayloads", TypeName = "tinyint(4)")]
        public sbyte DeliverPayloads { get; set; }

        /// <summary>
        /// MaxPayloadSize, PersistItems and MaxItems are nullable, so a node row may leave them as
        /// NULL. The default configuration table declares the same columns as non-nullable.
        /// </summary>
        [Column("maxPayloadSize", TypeName = "int(11)")]
        public int? MaxPayloadSize { get; set; }

        [Column("persistItems", TypeName = "tinyint(4)")]
        public sbyte? PersistItems { get; set; }

        [Column("maxItems", TypeName = "int(11)")]
        public int? MaxItems { get; set; }

        /// <summary>
        /// The remaining flag columns stay non-nullable sbyte, so each node must store a value for
        /// them even where the limits above are NULL.
        /// </summary>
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

        [Column("publisherModel")]
        [StringLength(15)]
        public string PublisherModel { get; set; }

        [Column("subscriptionEnabled", TypeName = "tinyint(4)")]
        public sbyte SubscriptionEnabled { get; set; }

        [Column("configSubscription", TypeName = "tinyint(4)")]
        public sbyte ConfigSubscription { get; set; }

        [Column("accessModel")]
        [StringLength(10)]
        public string AccessModel { get; set; }

        [Column("payloadType")]
        [StringLength(100)]
        public string PayloadType { get; set; }

        /// <summary>
        /// BodyXslt and DataformXslt are plain strings of up to 100 characters; this class does not
        /// load or check what they name.
        /// </summary>
        [Column("bodyXSLT")]
        [StringLength(100)]
        public string BodyXslt { get; set; }

        [Column("dataformXSLT")]
        [StringLength(100)]
        public string DataformXslt { get; set; }

        [Column("creator")]
        [StringLength(255)]
        public string Creator { get; set; }

        [Column("description")]
        [StringLength(255)]
        public string Description { get; set; }

        [Column("language")]
        [StringLength(255)]
        public string Language { get; set; }

        /// <summary>
        /// Name is capped at 50 characters, shorter than Creator, Description and Language at 255,
        /// and it is not part of the key.
        /// </summary>
        [Column("name")]
        [StringLength(50)]
        public string Name { get; set; }

        [Column("replyPolicy")]
        [StringLength(15)]
        public string ReplyPolicy { get; set; }

        [Column("associationPolicy")]
        [StringLength(15)]
        public string AssociationPolicy { get; set; }

        /// <summary>
        /// MaxLeafNodes is nullable like the other limits above, while its counterpart in the
        /// default configuration is a plain int.
        /// </summary>
        [Column("maxLeafNodes", TypeName = "int(11)")]
        public int? MaxLeafNodes { get; set; }
    }
}
