/*
 * Maps each CrmUsers row to one user record keyed by UserId, with usage limits and counters stored
 * as nullable ints and flags as short strings. The row also repeats the application path and the
 * twelve call-event columns found on Crmsetting, so each user row carries its own copy of those
 * values.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("CrmUsers")]
    public class Crmuser
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int UserId { get; set; }
        [StringLength(20)]
        public string Password { get; set; }
        /// <summary>
        /// Limits and counts come in pairs (SmsLimit/SmsCount, QueryLimit/QueryCount,
        /// TcknSmsLimit/TcknSmsCount, GsmByTcknLimit/GsmByTcknCount). All are int?, so code
        /// comparing a count against its limit has to handle null on either side.
        /// </summary>
        [Column(TypeName = "int(11)")]
        public int? SmsLimit { get; set; }
        [Column(TypeName = "int(11)")]
        public int? QueryLimit { get; set; }
        [Column(TypeName = "int(11)")]
        public int? SmsCount { get; set; }
        [Column(TypeName = "int(11)")]
        public int? QueryCount { get; set; }
        [StringLength(100)]
        public string CrmApplicationPath { get; set; }
        [StringLength(5)]
        public string CrmIncomingBusyEvent { get; set; }
        [StringLength(5)]
        public string CrmIncomingCanceledEvent { get; set; }
        [StringLength(5)]
        public string CrmIncomingEndEvent { get; set; }
        [StringLength(5)]
        public string CrmIncomingErrorEvent { get; set; }
        [StringLength(5)]
        public string CrmIncomingRingingEvent { get; set; }
        [StringLength(5)]
        public string CrmIncomingStartEvent { get; set; }
        [StringLength(5)]
        public string CrmOutgoingBusyEvent { get; set; }
        [StringLength(5)]
        public string CrmOutgoingCanceledEvent { get; set; }
        [StringLength(5)]
        public string CrmOutgoingEndEvent { get; set; }
        [StringLength(5)]
        public string CrmOutgoingErrorEvent { get; set; }
        [StringLength(5)]
        public string CrmOutgoingRingingEvent { get; set; }
        [StringLength(5)]
        public string CrmOutgoingStartEvent { get; set; }
        [StringLength(5)]
        public string ForceNotes { get; set; }
        [Column(TypeName = "int(11)")]
        public int? FormVersion { get; set; }
        [StringLength(5)]
        public string IsAdmin { get; set; }
        [StringLength(5)]
        public string PromiseAgent { get; set; }
        [StringLength(5)]
        public string IsEditor { get; set; }
        [StringLength(50)]
        public string AdminTabs { get; set; }
        [Column(TypeName = "int(11)")]
        public int? TcknSmsLimit { get; set; }
        [Column(TypeName = "int(11)")]
        public int? TcknSmsCount { get; set; }
        [StringLength(5)]
        public string CanSpy { get; set; }
        [StringLength(5)]
        public string IsPhoneActive { get; set; }
        [StringLength(5)]
        public string AutoFilter { get; set; }
        [Column(TypeName = "int(11)")]
        public int? GsmByTcknLimit { get; set; }
        [Column(TypeName = "int(11)")]
        public int? GsmByTcknCount { get; set; }
        [StringLength(5)]
        public string ShowOnList { get; set; }
        [Column(TypeName = "int(11)")]
        public int? ShowFiles { get; set; }
        /// <summary>
        /// [Column] maps UserTckn to UserTCKN. Without it, the conventional column name would be
        /// UserTckn, which differs in case and may not match on a case-sensitive database.
        /// </summary>
        [Column("UserTCKN")]
        [StringLength(11)]
        public string UserTckn { get; set; }
    }
}
