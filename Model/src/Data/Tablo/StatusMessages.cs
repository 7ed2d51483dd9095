/*
 * Entity for table StatusMessages, pairing an integer RecId with a StatusName of up to 45
 * characters.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("StatusMessages")]
    public partial class StatusMessages
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        /// <summary>
        /// Without a Column attribute, the column takes the property name StatusName.
        /// </summary>
        [StringLength(45)]
        public string StatusName { get; set; }
        
    }
}
