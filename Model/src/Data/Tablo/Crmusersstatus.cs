/*
 * Records one status row per user and log date. StartTime, FirstCall, LastCall and EndTime map to
 * SQL time as TimeSpan?, and the remaining counters and indicators are nullable ints.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("crmusersstatus")]
    public class Crmusersstatus
    {
        /// <summary>
        /// LogDate and UserId both carry [Key], so the pair rather than either value alone
        /// identifies a row. Two rows for the same user need different LogDate values.
        /// </summary>
        [Key]
        public DateTime LogDate { get; set; }
        [Key]
        [Column(TypeName = "int(11)")]
        public int UserId { get; set; }
        /// <summary>
        /// A time column maps to TimeSpan rather than DateTime, so these hold a time of day without
        /// a date; any date has to be taken from LogDate.
        /// </summary>
        [Column(TypeName = "time")]
        public TimeSpan? StartTime { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Active { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Dnd0 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Dnd1 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Dnd2 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Dnd3 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? OnPhone { get; set; }
        [Column(TypeName = "time")]
        public TimeSpan? LastCall { get; set; }
        [Column(TypeName = "time")]
        public TimeSpan? FirstCall { get; set; }
        [Column(TypeName = "time")]
        public TimeSpan? EndTime { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Rejected { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Missed { get; set; }
        [Column(TypeName = "int(11)")]
        public int? SentSms { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Query118 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Dnd4 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Working { get; set; }
        [Column(TypeName = "int(11)")]
        public int? TcknSentSms { get; set; }
        [Column(TypeName = "int(11)")]
        public int? QueryByTckn { get; set; }
    }
}
