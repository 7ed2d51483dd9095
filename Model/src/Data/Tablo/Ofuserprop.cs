/*
 * Entity for table ofuserprop, which holds name and value pairs per Username. Username and Name
 * are keyed together, so each name appears once per user.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofuserprop")]
    public partial class Ofuserprop
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }
        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }
        [Column("propValue", TypeName = "text")]
        public string PropValue { get; set; }
    }
}
