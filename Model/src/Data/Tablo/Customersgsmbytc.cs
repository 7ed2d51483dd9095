/*
 * Maps rows of customersgsmbytc for EF Core, with the same columns, types and lengths as
 * customers118 minus Address, City, Name and State.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("customersgsmbytc")]
    public class Customersgsmbytc
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        [StringLength(15)]
        public string Agent { get; set; }
        [Column(TypeName = "int(11)")]
        public int? AgentNumber { get; set; }
        /// <summary>
        /// MySQL stores a timestamp in UTC, converting it from and to the session time zone.
        /// </summary>
        [Column(TypeName = "timestamp")]
        public DateTime? CreatedDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int CustomerId { get; set; }
        [StringLength(10)]
        public string Operator { get; set; }
        [StringLength(15)]
        public string Phone { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Status { get; set; }
    }
}
