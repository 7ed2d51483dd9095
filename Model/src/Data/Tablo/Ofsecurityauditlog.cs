/*
 * Entity for table ofsecurityauditlog. Each row, identified by MsgId, records a Username, a
 * numeric EntryStamp, a short Summary and Node, and unbounded Details text.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofsecurityauditlog")]
    public partial class Ofsecurityauditlog
    {
        [Key]
        [Column("msgID", TypeName = "bigint(20)")]
        public long MsgId { get; set; }
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }
        /// <summary>
        /// The time is held as a 64-bit number in a bigint column, unlike Ofuser and Ofuserflag,
        /// which keep times as strings.
        /// </summary>
        [Column("entryStamp", TypeName = "bigint(20)")]
        public long EntryStamp { get; set; }
        [Column("summary")]
        [StringLength(255)]
        public string Summary { get; set; }
        [Column("node")]
        [StringLength(255)]
        public string Node { get; set; }
        [Column("details", TypeName = "text")]
        public string Details { get; set; }
    }
}
