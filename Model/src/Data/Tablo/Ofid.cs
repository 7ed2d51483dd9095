/*
 * Maps ofid rows: a 64-bit Id stored under each int IdType key.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofid")]
    public class Ofid
    {
        [Key]
        [Column("idType", TypeName = "int(11)")]
        public int IdType { get; set; }
        [Column("id", TypeName = "bigint(20)")]
        public long Id { get; set; }
    }
}
