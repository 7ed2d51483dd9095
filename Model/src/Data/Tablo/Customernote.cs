/*
 * Maps each customernotes row to one note linked to a customer through CustomerId and keyed by
 * RecId. A note carries the agent, note text, optional promise fields, phone and status values,
 * and several message and job identifiers.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("customernotes")]
    public class Customernote
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        /// <summary>
        /// CustomerId is a non-nullable int with no [ForeignKey] or navigation, so the link exists
        /// only as a stored number that queries must join explicitly.
        /// </summary>
        [Column(TypeName = "int(11)")]
        public int CustomerId { get; set; }
        [Column(TypeName = "timestamp")]
        public DateTime? CreatedDate { get; set; }
        [StringLength(20)]
        public string Agent { get; set; }
        [Column(TypeName = "mediumtext")]
        public string Note { get; set; }
        public DateTime? PromiseDate { get; set; }
        /// <summary>
        /// PromiseValue is text of up to 15 characters here, while Customer and Customerpromise
        /// hold it as int?, so moving a value between them needs a conversion.
        /// </summary>
        [StringLength(15)]
        public string PromiseValue { get; set; }
        [Column(TypeName = "int(11)")]
        public int? PromisePayed { get; set; }
        [Column(TypeName = "int(11)")]
        public int? IsPhoneCall { get; set; }
        [StringLength(20)]
        public string Status { get; set; }
        [Column(TypeName = "int(11)")]
        public int? AgentNumber { get; set; }
        [StringLength(15)]
        public string Phone { get; set; }
        [Column(TypeName = "int(11)")]
        public int? NoteType { get; set; }
        [StringLength(20)]
        public string Status2 { get; set; }
        [StringLength(32)]
        public string CdrId { get; set; }
        [StringLength(15)]
        public string FileAccount { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CampaingId { get; set; }
        [StringLength(40)]
        public string TmsgId { get; set; }
        [StringLength(40)]
        public string VmsgId { get; set; }
        [StringLength(40)]
        public string AmsgId { get; set; }
        [StringLength(10)]
        public string JobId { get; set; }
        /// <summary>
        /// [Column] maps TproviderId to TProviderId, whose capitalisation differs from the property
        /// name.
        /// </summary>
        [Column("TProviderId", TypeName = "int(11)")]
        public int? TproviderId { get; set; }
        [StringLength(45)]
        public string RefId { get; set; }
    }
}
