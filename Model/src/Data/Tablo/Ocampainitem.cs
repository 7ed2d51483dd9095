/*
 * Maps rows of the ocampainitems table. It has the Mcampainitem columns widened to six phones,
 * Phone0 to Phone5, with CallCount0 to CallCount5, plus Name3 to Name5. OcampainId uses the name
 * of Ocampain's key column, but as in Mcampainitem no relationship is declared on it.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ocampainitems")]
    public class Ocampainitem
    {
        [Key]
        [Column("OCampainItemId", TypeName = "int(11)")]
        public int OcampainItemId { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Agent { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount0 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount1 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount2 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount3 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount4 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount5 { get; set; }
        /// <summary>
        /// CallDate has no TypeName, so the provider's default DateTime column type applies.
        /// </summary>
        public DateTime? CallDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CustomerId { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Duration { get; set; }
        [StringLength(15)]
        public string FileNo { get; set; }
        [StringLength(45)]
        public string GroupName { get; set; }
        /// <summary>
        /// Name0 allows 120 characters and Name3 to Name5 allow 100. EF Core does not check
        /// StringLength on save, so a longer value goes to the database as is.
        /// </summary>
        [StringLength(120)]
        public string Name0 { get; set; }
        [StringLength(100)]
        public string Name3 { get; set; }
        [StringLength(100)]
        public string Name4 { get; set; }
        [StringLength(100)]
        public string Name5 { get; set; }
        [Column("OCampainId", TypeName = "int(11)")]
        public int? OcampainId { get; set; }
        [StringLength(15)]
        public string Phone0 { get; set; }
        [StringLength(15)]
        public string Phone1 { get; set; }
        [StringLength(15)]
        public string Phone2 { get; set; }
        [StringLength(15)]
        public string Phone3 { get; set; }
        [StringLength(15)]
        public string Phone4 { get; set; }
        [StringLength(15)]
        public string Phone5 { get; set; }
        [StringLength(15)]
        public string Result { get; set; }
        [StringLength(15)]
        public string Total { get; set; }
    }
}
