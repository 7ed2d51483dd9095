/*
 * Maps each row of the customers118 table to an object for EF Core through data annotations: RecId
 * is the key, every int? or DateTime? property maps to a nullable column, CustomerId is a required
 * int, and the StringLength values set the varchar sizes.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("customers118")]
    public class Customers118
    {
        /// <summary>
        /// int(11) only sets MySQL's display width; the column still stores a 32-bit signed int.
        /// </summary>
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        [StringLength(255)]
        public string Address { get; set; }
        [StringLength(15)]
        public string Agent { get; set; }
        [Column(TypeName = "int(11)")]
        public int? AgentNumber { get; set; }
        [StringLength(40)]
        public string City { get; set; }
        [Column(TypeName = "timestamp")]
        public DateTime? CreatedDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int CustomerId { get; set; }
        [StringLength(100)]
        public string Name { get; set; }
        [StringLength(10)]
        public string Operator { get; set; }
        [StringLength(15)]
        public string Phone { get; set; }
        [StringLength(40)]
        public string State { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Status { get; set; }
    }
}
