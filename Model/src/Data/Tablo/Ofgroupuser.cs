/*
 * Maps ofgroupuser rows. All three properties carry [Key], so the same group and username can
 * appear twice when their Administrator values differ.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofgroupuser")]
    public class Ofgroupuser
    {
        [Key]
        [Column("groupName")]
        [StringLength(50)]
        public string GroupName { get; set; }
        [Key]
        [Column("username")]
        [StringLength(100)]
        public string Username { get; set; }
        [Key]
        [Column("administrator", TypeName = "tinyint(4)")]
        public sbyte Administrator { get; set; }
    }
}
