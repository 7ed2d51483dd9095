/*
 * Maps the Groups table for EF Core, pairing an int key with a name of up to 45 characters.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("Groups")]
    public class Group
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int GroupId { get; set; }
        [StringLength(45)]
        public string GroupName { get; set; }
    }
}
