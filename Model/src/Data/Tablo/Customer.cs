/*
 * Maps one row of the Customers table: a file record with up to six phone numbers, notes, promise
 * data, several HTML text columns and many dates, keyed by RecId. GroupId with the Group
 * navigation is the only relation the class declares. Large text goes to mediumtext columns, and
 * every other numeric column is int?, so missing values read as null.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Model.Data.Tablo
{
    [Table("Customers")]
    public class Customer
    {
        [Key]
        [Column(TypeName = "int(11)")]
        public int RecId { get; set; }
        /// <summary>
        /// GroupId is nullable, so a customer may have no group, in which case Group is null as
        /// well.
        /// </summary>
        [Column(TypeName = "int(11)")]
        public int? GroupId { get; set; }
        /// <summary>
        /// [ForeignKey("GroupId")] ties this navigation to the column above. It is not virtual, so
        /// proxy-based lazy loading cannot fill it. It is populated only when a query loads it, for
        /// example with Include, or when the related entity is already tracked.
        /// </summary>
        [ForeignKey("GroupId")]
        public Model.Data.Tablo.Group Group { get; set; }
        [StringLength(25)]
        public string FileNo { get; set; }
        [StringLength(25)]
        public string FileAccount { get; set; }
        public DateTime? FileDate { get; set; }
        [StringLength(10)]
        public string FileType { get; set; }
        [StringLength(15)]
        public string FileStatus { get; set; }
        [StringLength(45)]
        public string FileStatus2 { get; set; }
        public DateTime? FileCloseDate { get; set; }
        /// <summary>
        /// Each phone number is capped at 15 characters. Name columns exist only for slots 0, 3, 4
        /// and 5, so Phone1 and Phone2 have no paired name.
        /// </summary>
        [StringLength(15)]
        public string Phone0 { get; set; }
        [StringLength(15)]
        public string Phone1 { get; set; }
        [StringLength(15)]
        public string Phone2 { get; set; }
        [StringLength(100)]
        public string Name0 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? SentSms { get; set; }
        [StringLength(15)]
        public string Phone3 { get; set; }
        [StringLength(100)]
        public string Name3 { get; set; }
        [StringLength(15)]
        public string Phone4 { get; set; }
        [StringLength(100)]
        public string Name4 { get; set; }
        [StringLength(15)]
        public string Phone5 { get; set; }
        [StringLength(100)]
        public string Name5 { get; set; }
        /// <summary>
        /// CreatedDate and LastUpdate use timestamp, and LastCallDate and UyapCheckedDate use an
        /// explicit datetime. The remaining DateTime? properties take the provider's default
        /// mapping.
        /// </summary>
        [Column(TypeName = "timestamp")]
        public DateTime? CreatedDate { get; set; }
        public DateTime? NextCallDate { get; set; }
        [Column(TypeName = "datetime")]
        public DateTime? LastCallDate { get; set; }
        [StringLength(10)]
        public string LastCallExt { get; set; }
        /// <summary>
        /// The mediumtext columns, Note and the *Html fields, carry no StringLength, so no length
        /// validation applies to them.
        /// </summary>
        [Column(TypeName = "mediumtext")]
        public string Note { get; set; }
        [Column(TypeName = "mediumtext")]
        public string Note2 { get; set; }
        [Column(TypeName = "int(11)")]
        public int? MessageCount { get; set; }
        [Column(TypeName = "int(11)")]
        public int? CallCount { get; set; }
        public DateTime? PromiseDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int? PromiseValue { get; set; }
        [Column(TypeName = "int(11)")]
        public int? PromiseAgent { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Agent { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Ssk { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Total { get; set; }
        [StringLength(40)]
        public string City { get; set; }
        [Column(TypeName = "int(11)")]
        public int? Phone0Checked { get; set; }
        [Column(TypeName = "int(11)")]
        public int? UyapChecked { get; set; }
        [Column(TypeName = "mediumtext")]
        public string MerNisHtml { get; set; }
        [Column(TypeName = "mediumtext")]
        public string SgkHtml { get; set; }
        [Column(TypeName = "mediumtext")]
        public string EgmHtml { get; set; }
        [Column(TypeName = "mediumtext")]
        public string EgmMahHtml { get; set; }
        [StringLength(15)]
        public string EsasNo { get; set; }
        [StringLength(25)]
        public string IcraDairesi { get; set; }
        [StringLength(15)]
        public string UyapCheckResult { get; set; }
        [Column(TypeName = "datetime")]
        public DateTime? UyapCheckedDate { get; set; }
        [Column(TypeName = "mediumtext")]
        public string SafahatHtml { get; set; }
        [StringLength(15)]
        public string TcNo { get; set; }
        public DateTime? BirthDate { get; set; }
        [StringLength(50)]
        public string FatherName { get; set; }
        [StringLength(50)]
        public string MotherName { get; set; }
        [Column(TypeName = "int(11)")]
        public int? AracAktif { get; set; }
        [Column(TypeName = "int(11)")]
        public int? SgkAktif { get; set; }
        [Column(TypeName = "int(11)")]
        public int? BagKurAktif { get; set; }
        [Column(TypeName = "int(11)")]
        public int? EmekliAktif { get; set; }
        public DateTime? LastQueryDate { get; set; }
        [Column(TypeName = "int(11)")]
        public int? KamuSgkAktif { get; set; }
        public DateTime? RotatedDate { get; set; }
        [StringLength(45)]
        public string EkAlan1 { get; set; }
        [StringLength(45)]
        public string EkAlan2 { get; set; }
        [StringLength(45)]
        public string EkAlan3 { get; set; }
        [StringLength(45)]
        public string Barkod { get; set; }
        [StringLength(45)]
        public string TebligatDurumu { get; set; }
        public DateTime? TebligatTarihi { get; set; }
        [StringLength(5)]
        public string FileCompany { get; set; }
        public DateTime? LastGsmByTcQueryDate { get; set; }
        public DateTime? LastTcknSmsDate { get; set; }
        [Column(TypeName = "timestamp")]
        public DateTime? LastUpdate { get; set; }
    }
}
