/*
 * Maps the dndlist table: an int key DndId and a name of at most 15 characters.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("dndlist")]
    public class Dndlist
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int DndId { get; set; }
        [StringLength(15)]
        public string DndName { get; set; }
    }
}
