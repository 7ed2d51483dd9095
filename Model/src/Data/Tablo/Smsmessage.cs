/*
 * Entity for table smsmessages. Each row has an integer RecId, a Name, a Fixed string, Message
 * text of up to 480 characters and an 11-character Header.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("smsmessages")]
    public partial class Smsmessage
    {
        /// <summary>
        /// The Column attribute gives only a type and no name, so the column is named RecId after
        /// the property.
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
        [Column("header")]
        [StringLength(11)]
        public string Header { get; set; }
    }
}
