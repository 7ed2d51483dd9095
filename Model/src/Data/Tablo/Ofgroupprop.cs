/*
 * Maps ofgroupprop rows. [Key] on both GroupName and Name makes the key span both columns, so each
 * group holds one text PropValue per name.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofgroupprop")]
    public class Ofgroupprop
    {
        [Key]
        [Column("groupName")]
        [StringLength(50)]
        public string GroupName { get; set; }
        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }
        [Column("propValue", TypeName = "text")]
        public string PropValue { get; set; }
    }
}
