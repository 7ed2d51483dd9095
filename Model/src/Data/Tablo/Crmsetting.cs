/*
 * Maps one row of the crmsettings table to a class through data annotations. [Table] names the
 * table and [Key] makes RecId the primary key. [Column] fixes a database type or name, and
 * [StringLength] caps each string for both column size and validation. The class holds no logic,
 * and each non-key numeric column is int?, so a database NULL reads back as null.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("crmsettings")]
    public class Crmsetting
    {
        /// <summary>
        /// RecId is a plain int key, so under EF conventions it is generated by the database on
        /// insert unless configured otherwise.
        /// </summary>
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        [StringLength(100)]
        public string CompanyName { get; set; }
        [StringLength(100)]
        public string CrmApplicationPath { get; set; }
        /// <summary>
        /// The twelve Crm*Event columns (six incoming, six outgoing call states) are text of at
        /// most 5 characters rather than bool, so their values are read as strings. The same twelve
        /// names recur on Crmuser.
        /// </summary>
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
        public string PromiseAgent { get; set; }
        /// <summary>
        /// SmsHeader and SmsHeader2 are capped at 11 characters while SmsHeader3 allows 45, so a
        /// value that fits one header column can be too long for another.
        /// </summary>
        [StringLength(11)]
        public string SmsHeader { get; set; }
        [StringLength(20)]
        public string SmsUserName { get; set; }
        [StringLength(20)]
        public string SmsPassword { get; set; }
        [StringLength(5)]
        public string ByPassDays { get; set; }
        [StringLength(10)]
        public string Version { get; set; }
        [StringLength(2)]
        public string SmsEncoding { get; set; }
        /// <summary>
        /// The Tckn* group holds a second set of SMS credentials plus header, Cid and Jid columns
        /// for three providers. Headers are capped at 11 characters and Cid/Jid values at 45.
        /// </summary>
        [StringLength(20)]
        public string TcknSmsUserName { get; set; }
        [StringLength(20)]
        public string TcknSmsPassword { get; set; }
        [StringLength(11)]
        public string TcknTurkcellHeader { get; set; }
        [StringLength(11)]
        public string TcknVodafoneHeader { get; set; }
        [StringLength(11)]
        public string TcknAveaHeader { get; set; }
        [StringLength(45)]
        public string TcknTurkcellCid { get; set; }
        [StringLength(45)]
        public string TcknTurkcellJid { get; set; }
        [StringLength(45)]
        public string TcknVodafoneCid { get; set; }
        [StringLength(45)]
        public string TcknVodafoneJid { get; set; }
        [StringLength(45)]
        public string TcknAveaCid { get; set; }
        [StringLength(45)]
        public string TcknAveaJid { get; set; }
        /// <summary>
        /// A C# identifier cannot start with a digit, so the property takes a leading underscore
        /// and [Column] maps it to the real column 118UserName. Renaming the property leaves the
        /// column unchanged only while this attribute stays.
        /// </summary>
        [Column("118UserName")]
        [StringLength(20)]
        public string _118userName { get; set; }
        [Column("118Password")]
        [StringLength(20)]
        public string _118password { get; set; }
        [Column(TypeName = "int(11)")]
        public int? TcknProviderId { get; set; }
        [StringLength(20)]
        public string GsmByTcUserName { get; set; }
        [StringLength(20)]
        public string GsmByTcPassword { get; set; }
        [StringLength(45)]
        public string ApiKey { get; set; }
        [Column(TypeName = "int(11)")]
        public int? ShowFiles { get; set; }
        [StringLength(11)]
        public string SmsHeader2 { get; set; }
        [StringLength(45)]
        public string SmsHeader3 { get; set; }
    }
}
