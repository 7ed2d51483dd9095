/*
 * Maps ofmucmember rows keyed on RoomId and Jid together. The optional strings Email, Faqentry,
 * FirstName, LastName and Url hold up to 100 characters each, and Nickname up to 255.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofmucmember")]
    public class Ofmucmember
    {
        [Key]
        [Column("roomID", TypeName = "bigint(20)")]
        public long RoomId { get; set; }
        [Key]
        [Column("jid", TypeName = "text")]
        public string Jid { get; set; }
        [Column("email")]
        [StringLength(100)]
        public string Email { get; set; }
        [Column("faqentry")]
        [StringLength(100)]
        public string Faqentry { get; set; }
        [Column("firstName")]
        [StringLength(100)]
        public string FirstName { get; set; }
        [Column("lastName")]
        [StringLength(100)]
        public string LastName { get; set; }
        [Column("nickname")]
        [StringLength(255)]
        public string Nickname { get; set; }
        [Column("url")]
        [StringLength(100)]
        public string Url { get; set; }
    }
}
