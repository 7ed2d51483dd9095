/*
 * Each row holds one stored stanza for a user, keyed by Username and MessageId together.
 * MessageSize is kept as its own int column beside the text stanza, and nothing here keeps the two
 * in step.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofoffline")]
    public class Ofoffline
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }

        [Key]
        [Column("messageID", TypeName = "bigint(20)")]
        public long MessageId { get; set; }

        [Column("creationDate")]
        [StringLength(15)]
        public string CreationDate { get; set; }

        [Column("messageSize", TypeName = "int(11)")]
        public int MessageSize { get; set; }

        [Column("stanza", TypeName = "text")]
        public string Stanza { get; set; }
    }
}
