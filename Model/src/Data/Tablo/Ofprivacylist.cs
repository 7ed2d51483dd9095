/*
 * Holds named lists per user, keyed by Username and Name, with the list body in a text column.
 * IsDefault is an sbyte column, and nothing here limits how many of a user's lists have it set.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofprivacylist")]
    public class Ofprivacylist
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }

        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }

        [Column("isDefault", TypeName = "tinyint(4)")]
        public sbyte IsDefault { get; set; }

        [Column("list", TypeName = "text")]
        public string List { get; set; }
    }
}
