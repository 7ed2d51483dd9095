/*
 * Entity for table ofuser, with one row per Username holding the name, email, password columns,
 * and creation and modification dates.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofuser")]
    public partial class Ofuser
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }
        /// <summary>
        /// PlainPassword and EncryptedPassword are separate columns, limited to 32 and 255
        /// characters.
        /// </summary>
        [Column("plainPassword")]
        [StringLength(32)]
        public string PlainPassword { get; set; }
        [Column("encryptedPassword")]
        [StringLength(255)]
        public string EncryptedPassword { get; set; }
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }
        [Column("email")]
        [StringLength(100)]
        public string Email { get; set; }
        /// <summary>
        /// Dates are stored as strings of at most 15 characters rather than as a date type, so
        /// callers must format and parse them themselves.
        /// </summary>
        [Column("creationDate")]
        [StringLength(15)]
        public string CreationDate { get; set; }
        [Column("modificationDate")]
        [StringLength(15)]
        public string ModificationDate { get; set; }
    }
}
