/*
 * Maps a row of the ofmucroom table onto a plain property bag. The attributes give each column's
 * name, its SQL type where one is set, and the maximum length of string columns. The class holds
 * no logic, so any rule about values is left to whatever reads or writes it.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("ofmucroom")]
    public class Ofmucroom
    {
        /// <summary>
        /// ServiceId and Name both carry Key, so a room row is identified by that pair rather than
        /// by RoomId. The same Name can appear under different ServiceId values.
        /// </summary>
        [Key]
        [Column("serviceID", TypeName = "bigint(20)")]
        public long ServiceId { get; set; }

        [Column("roomID", TypeName = "bigint(20)")]
        public long RoomId { get; set; }

        /// <summary>
        /// This date and the ones below are strings capped at 15 characters. Nothing in this class
        /// parses or checks them, so writers and readers must agree on the text form.
        /// </summary>
        [Column("creationDate")]
        [StringLength(15)]
        public string CreationDate { get; set; }

        [Column("modificationDate")]
        [StringLength(15)]
        public string ModificationDate { get; set; }

        [Key]
        [Column("name")]
        [StringLength(50)]
        public string Name { get; set; }

        [Column("naturalName")]
        [StringLength(255)]
        public string NaturalName { get; set; }

        [Column("description")]
        [StringLength(255)]
        public string Description { get; set; }

        [Column("lockedDate")]
        [StringLength(15)]
        public string LockedDate { get; set; }

        [Column("emptyDate")]
        [StringLength(15)]
        public string EmptyDate { get; set; }

        /// <summary>
        /// Each tinyint(4) column maps to sbyte, so it can hold -128 to 127. No setter here limits
        /// these flags to 0 or 1.
        /// </summary>
        [Column("canChangeSubject", TypeName = "tinyint(4)")]
        public sbyte CanChangeSubject { get; set; }

        /// <summary>
        /// MaxUsers is a plain int with no range check in this class, so zero or negative values
        /// pass through unchanged.
        /// </summary>
        [Column("maxUsers", TypeName = "int(11)")]
        public int MaxUsers { get; set; }

        [Column("publicRoom", TypeName = "tinyint(4)")]
        public sbyte PublicRoom { get; set; }

        [Column("moderated", TypeName = "tinyint(4)")]
        public sbyte Moderated { get; set; }

        [Column("membersOnly", TypeName = "tinyint(4)")]
        public sbyte MembersOnly { get; set; }

        [Column("canInvite", TypeName = "tinyint(4)")]
        public sbyte CanInvite { get; set; }

        [Column("roomPassword")]
        [StringLength(50)]
        public string RoomPassword { get; set; }

        [Column("canDiscoverJID", TypeName = "tinyint(4)")]
        public sbyte CanDiscoverJid { get; set; }

        [Column("logEnabled", TypeName = "tinyint(4)")]
        public sbyte LogEnabled { get; set; }

        [Column("subject")]
        [StringLength(100)]
        public string Subject { get; set; }

        [Column("rolesToBroadcast", TypeName = "tinyint(4)")]
        public sbyte RolesToBroadcast { get; set; }

        [Column("useReservedNick", TypeName = "tinyint(4)")]
        public sbyte UseReservedNick { get; set; }

        [Column("canChangeNick", TypeName = "tinyint(4)")]
        public sbyte CanChangeNick { get; set; }

        [Column("canRegister", TypeName = "tinyint(4)")]
        public sbyte CanRegister { get; set; }
    }
}
