/*
 * Entity for table ofversion, recording an integer Version for each Name, with Name as the key.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofversion")]
    public partial class Ofversion
    {
        [Key]
        [Column("name")]
        [StringLength(50)]
        public string Name { get; set; }
        [Column("version", TypeName = "int(11)")]
        public int Version { get; set; }
    }
}
