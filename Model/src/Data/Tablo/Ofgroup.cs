/*
 * Maps ofgroup rows, keyed by a group name of up to 50 characters, with a description of up to
 * 255.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofgroup")]
    public class Ofgroup
    {
        [Key]
        [Column("groupName")]
        [StringLength(50)]
        public string GroupName { get; set; }
        [Column("description")]
        [StringLength(255)]
        public string Description { get; set; }
    }
}
