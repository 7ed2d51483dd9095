/*
 * Entity for table ofremoteserverconf, with one row per XmppDomain holding an optional port and a
 * permission string.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofremoteserverconf")]
    public partial class Ofremoteserverconf
    {
        [Key]
        [Column("xmppDomain")]
        public string XmppDomain { get; set; }
        /// <summary>
        /// This property is nullable, so a row with no port reads back as null rather than zero.
        /// </summary>
        [Column("remotePort", TypeName = "int(11)")]
        public int? RemotePort { get; set; }
        [Column("permission")]
        [StringLength(10)]
        public string Permission { get; set; }
    }
}
