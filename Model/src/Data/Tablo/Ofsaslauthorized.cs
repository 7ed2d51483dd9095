/*
 * Entity for table ofsaslauthorized, pairing a Username with a Principal. Both properties carry
 * Key, so one user may have several principals.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofsaslauthorized")]
    public partial class Ofsaslauthorized
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }
        [Key]
        [Column("principal", TypeName = "text")]
        public string Principal { get; set; }
    }
}
