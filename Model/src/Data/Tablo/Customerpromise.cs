/*
 * Maps each customerpromises row to one promise for a customer, keyed by RecId. It holds the
 * promised date and amount, the agent and campaign, and the paid amount and status.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("customerpromises")]
    public class Customerpromise
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        [Column(TypeName = "int(11)")]
        public int CustomerId { get; set; }
        [Column(TypeName = "timestamp")]
        public DateTime? CreatedDate { get; set; }
        [StringLength(20)]
        public string Agent { get; set; }
        public DateTime? PromiseDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int? PromiseValue { get; set; }
        /// <summary>
        /// PromiseValue and PayedValue are separate int? columns and IsPayed is an int? rather than
        /// bool, so null in any of them means no value was recorded.
        /// </summary>
        [Column(TypeName = "int(11)")]
        public int? PayedValue { get; set; }
        [Column(TypeName = "int(11)")]
        public int? IsPayed { get; set; }
        [Column(TypeName = "int(11)")]
        public int? AgentNumber { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CampaingId { get; set; }
    }
}
