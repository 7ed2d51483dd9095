/*
 * Entity for table ofvcard, storing one Vcard text per Username in a mediumtext column, which
 * allows larger content than a text column.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofvcard")]
    public partial class Ofvcard
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }
        [Column("vcard", TypeName = "mediumtext")]
        public string Vcard { get; set; }
    }
}
