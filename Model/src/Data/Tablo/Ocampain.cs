/*
 * Maps rows of the OCampains table for EF Core. It has every Mcampain column plus Api,
 * CallAgentsFirst, CallParents, QueueType and TransferToAgent. Api is the only required non-key
 * column; every other value-type property is nullable.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("OCampains")]
    public class Ocampain
    {
        [Key]
        [Column("OCampainId", TypeName = "int(11)")]
        public int OcampainId { get; set; }
        /// <summary>
        /// tinyint(1) holds the bool as 0 or 1. The ApiKampanyaEklendi migration added this column
        /// as NOT NULL with default false, so rows that existed then read false.
        /// </summary>
        [Column(TypeName = "tinyint(1)")]
        public bool Api { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallAgentsFirst { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallOwnList { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallParents { get; set; }
        [StringLength(45)]
        public string CampainName { get; set; }
        [Column(TypeName = "mediumtext")]
        public string Details { get; set; }
        [Column(TypeName = "int(11)")]
        public int? DialedCount { get; set; }
        public DateTime? EndDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int? EndHour { get; set; }
        [Column(TypeName = "int(11)")]
        public int? MaxChannel { get; set; }
        [Column(TypeName = "int(11)")]
        public int? MaxRetry { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Queue { get; set; }
        [StringLength(45)]
        public string QueueName { get; set; }
        [StringLength(10)]
        public string QueueType { get; set; }
        [Column(TypeName = "int(11)")]
        public int? RecordCount { get; set; }
        public DateTime? StartDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int? StartHour { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Status { get; set; }
        [Column(TypeName = "int(11)")]
        public int? TransferToAgent { get; set; }
        [StringLength(50)]
        public string Trunk { get; set; }
        [Column(TypeName = "int(11)")]
        public int? UserId { get; set; }
    }
}
