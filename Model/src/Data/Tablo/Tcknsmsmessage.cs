/*
 * Entity for table tcknsmsmessages, built the same way as Smsmessage but without the Header
 * column.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("tcknsmsmessages")]
    public partial class Tcknsmsmessage
    {
        /// <summary>
        /// As in Smsmessage, the key column is named RecId after the property, because the Column
        /// attribute supplies only a type.
        /// </summary>
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        [Column("name")]
        [StringLength(45)]
        public string Name { get; set; }
        [Column("fixed")]
        [StringLength(10)]
        public string Fixed { get; set; }
        [Column("message")]
        [StringLength(480)]
        public string Message { get; set; }
    }
}
