/*
 * Maps rows of the mcampainitems table. McampainId maps to the same column name as Mcampain's key,
 * but no navigation property or foreign-key attribute links the two, so EF Core treats it as a
 * plain nullable int unless the model configuration adds a relationship.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("mcampainitems")]
    public class Mcampainitem
    {
        [Key]
        [Column("MCampainItemId", TypeName = "int(11)")]
        public int McampainItemId { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Agent { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount0 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount1 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount2 { get; set; }
        public DateTime? CallDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CustomerId { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Duration { get; set; }
        [StringLength(15)]
        public string FileNo { get; set; }
        [StringLength(45)]
        public string GroupName { get; set; }
        [Column("MCampainId", TypeName = "int(11)")]
        public int? McampainId { get; set; }
        [StringLength(120)]
        public string Name0 { get; set; }
        [StringLength(15)]
        public string Phone0 { get; set; }
        [StringLength(15)]
        public string Phone1 { get; set; }
        [StringLength(15)]
        public string Phone2 { get; set; }
        /// <summary>
        /// Result and Total are strings of up to 15 characters, not numbers, so SQL sorting
        /// compares them as text: "10" comes before "9".
        /// </summary>
        [StringLength(15)]
        public string Result { get; set; }
        [StringLength(15)]
        public string Total { get; set; }
    }
}
