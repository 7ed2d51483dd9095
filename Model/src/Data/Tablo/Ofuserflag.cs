/*
 * Entity for table ofuserflag. Each row names a flag for a Username, and both columns together
 * form the key, with optional start and end times.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofuserflag")]
    public partial class Ofuserflag
    {
        [Key]
        [Column("username")]
        [StringLength(64)]
        public string Username { get; set; }
        [Key]
        [Column("name")]
        [StringLength(100)]
        public string Name { get; set; }
        /// <summary>
        /// Times are strings of up to 15 characters, stored the same way as the dates in Ofuser.
        /// </summary>
        [Column("startTime")]
        [StringLength(15)]
        public string StartTime { get; set; }
        [Column("endTime")]
        [StringLength(15)]
        public string EndTime { get; set; }
    }
}
