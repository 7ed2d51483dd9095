/*
 * Entity for table ofrostergroups, holding group names for roster rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofrostergroups")]
    public partial class Ofrostergroup
    {
        [Key]
        [Column("rosterID", TypeName = "bigint(20)")]
        public long RosterId { get; set; }
        /// <summary>
        /// RosterId and Rank both carry Key, so one RosterId can appear on several rows that differ
        /// only by Rank.
        /// </summary>
        [Key]
        [Column("rank", TypeName = "tinyint(4)")]
        public sbyte Rank { get; set; }
        [Column("groupName")]
        [StringLength(255)]
        public string GroupName { get; set; }
    }
}
