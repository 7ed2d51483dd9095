/*
 * A flat table of names to text values, keyed by Name alone, so each name holds one value.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofproperty")]
    public class Ofproperty
    {
        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }

        [Column("propValue", TypeName = "text")]
        public string PropValue { get; set; }
    }
}
