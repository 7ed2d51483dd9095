/*
 * Maps rows of the log table: LogId is a 64-bit key, LogDetails is a mediumtext of up to
 * 16,777,215 bytes, and LogDate is a required timestamp.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("log")]
    public class Log
    {
        [Key]
        [Column(TypeName = "bigint(20)")]
        public long LogId { get; set; }
        [StringLength(45)]
        public string LogComputer { get; set; }
        /// <summary>
        /// A LogDate left at default(DateTime) lies outside the range a MySQL timestamp can hold.
        /// </summary>
        [Column(TypeName = "timestamp")]
        public DateTime LogDate { get; set; }
        [Column(TypeName = "mediumtext")]
        public string LogDetails { get; set; }
        [StringLength(45)]
        public string LogTitle { get; set; }
        [Column(TypeName = "int(11)")]
        public int? LogUser { get; set; }
    }
}
