/*
 * Stores a text value per user under a three-part key of Username, Name and Namespace. A given
 * user can therefore reuse the same Name once in each Namespace.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofprivate")]
    public class Ofprivate
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }

        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }

        [Key]
        [Column("namespace")]
        [StringLength(200)]
        public string Namespace { get; set; }

        [Column("privateData", TypeName = "text")]
        public string PrivateData { get; set; }
    }
}
