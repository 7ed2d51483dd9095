/*
 * Entity for table ofroster. Each row, identified by a 64-bit RosterId, links a Username to a Jid
 * and carries a nickname and three small numeric columns.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofroster")]
    public partial class Ofroster
    {
        [Key]
        [Column("rosterID", TypeName = "bigint(20)")]
        public long RosterId { get; set; }
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }
        [Column("jid")]
        [StringLength(1024)]
        public string Jid { get; set; }
        /// <summary>
        /// Sub, Ask and Recv use sbyte to match the signed tinyint(4) columns, so their values
        /// range from -128 to 127.
        /// </summary>
        [Column("sub", TypeName = "tinyint(4)")]
        public sbyte Sub { get; set; }
        [Column("ask", TypeName = "tinyint(4)")]
        public sbyte Ask { get; set; }
        [Column("recv", TypeName = "tinyint(4)")]
        public sbyte Recv { get; set; }
        [Column("nick")]
        [StringLength(255)]
        public string Nick { get; set; }
    }
}
