/*
 * Maps ofmucconversationlog rows. No property carries [Key] and none has a name EF Core takes as a
 * key by convention, so the entity works only as keyless or with a key set in the model
 * configuration.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofmucconversationlog")]
    public class Ofmucconversationlog
    {
        [Column("body", TypeName = "text")]
        public string Body { get; set; }
        [Column("logTime")]
        [StringLength(15)]
        public string LogTime { get; set; }
        [Column("nickname")]
        [StringLength(255)]
        public string Nickname { get; set; }
        [Column("roomID", TypeName = "bigint(20)")]
        public long RoomId { get; set; }
        [Column("sender", TypeName = "text")]
        public string Sender { get; set; }
        [Column("subject")]
        [StringLength(255)]
        public string Subject { get; set; }
    }
}
