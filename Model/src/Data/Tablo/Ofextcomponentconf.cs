/*
 * Maps ofextcomponentconf rows keyed by the string Subdomain. The table's column names are
 * lower-case, so each property carries [Column] with the exact name.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofextcomponentconf")]
    public class Ofextcomponentconf
    {
        [Key]
        [Column("subdomain")]
        public string Subdomain { get; set; }
        [Column("permission")]
        [StringLength(10)]
        public string Permission { get; set; }
        [Column("secret")]
        [StringLength(255)]
        public string Secret { get; set; }
        [Column("wildcard", TypeName = "tinyint(4)")]
        public sbyte Wildcard { get; set; }
    }
}
