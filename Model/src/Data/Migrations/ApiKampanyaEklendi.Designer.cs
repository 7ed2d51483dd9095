using System;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Migrations;
using Model.Data;

namespace Model.Data.Migrations
{
    public partial class ApiKampanyaEklendi : Microsoft.EntityFrameworkCore.Migrations.Migration
    {
        protected override void BuildTargetModel(ModelBuilder modelBuilder)
        {
#pragma warning disable 612, 618
            modelBuilder
                .HasAnnotation("ProductVersion", "3.1.32")
                .HasAnnotation("Relational:MaxIdentifierLength", 64);

            modelBuilder.Entity("Model.Data.Tablo.Crmsetting", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("ApiKey")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'API_KEY_PLACEHOLDER'")
                        .HasMaxLength(45);

                    b.Property<string>("ByPassDays")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(5);

                    b.Property<string>("CompanyName")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'Anonim'")
                        .HasMaxLength(100);

                    b.Property<string>("CrmApplicationPath")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(100);

                    b.Property<string>("CrmIncomingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'")
                        .HasMaxLength(5);

                    b.Property<string>("ForceNotes")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<int?>("FormVersion")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<string>("GsmByTcPassword")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("GsmByTcUserName")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("PromiseAgent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<int?>("ShowFiles")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("SmsEncoding")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(2) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'TR'")
                        .HasMaxLength(2);

                    b.Property<string>("SmsHeader")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(11);

                    b.Property<string>("SmsHeader2")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(11);

                    b.Property<string>("SmsHeader3")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(45);

                    b.Property<string>("SmsPassword")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(20);

                    b.Property<string>("SmsUserName")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(20);

                    b.Property<string>("TcknAveaCid")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("TcknAveaHeader")
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11);

                    b.Property<string>("TcknAveaJid")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<int?>("TcknProviderId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("TcknSmsPassword")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("TcknSmsUserName")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("TcknTurkcellCid")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("TcknTurkcellHeader")
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11);

                    b.Property<string>("TcknTurkcellJid")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("TcknVodafoneCid")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("TcknVodafoneHeader")
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11);

                    b.Property<string>("TcknVodafoneJid")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("Version")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'2.5.9'")
                        .HasMaxLength(10);

                    b.Property<string>("_118password")
                        .HasColumnName("118Password")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("_118userName")
                        .HasColumnName("118UserName")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("crmsettings");
                });

            modelBuilder.Entity("Model.Data.Tablo.Crmuser", b =>
                {
                    b.Property<int>("UserId")
                        .HasColumnType("int(11)");

                    b.Property<string>("AdminTabs")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(50);

                    b.Property<string>("AutoFilter")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CanSpy")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(5);

                    b.Property<string>("CrmApplicationPath")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''")
                        .HasMaxLength(100);

                    b.Property<string>("CrmIncomingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmIncomingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("CrmOutgoingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'")
                        .HasMaxLength(5);

                    b.Property<string>("ForceNotes")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<int?>("FormVersion")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<int?>("GsmByTcknCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("GsmByTcknLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'10'");

                    b.Property<string>("IsAdmin")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("IsEditor")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<string>("IsPhoneActive")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'")
                        .HasMaxLength(5);

                    b.Property<string>("Password")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("PromiseAgent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'")
                        .HasMaxLength(5);

                    b.Property<int?>("QueryCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("QueryLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("-1");

                    b.Property<int?>("ShowFiles")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("ShowOnList")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'")
                        .HasMaxLength(5);

                    b.Property<int?>("SmsCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("SmsLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("-1");

                    b.Property<int?>("TcknSmsCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("TcknSmsLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("-1");

                    b.Property<string>("UserTckn")
                        .HasColumnName("UserTCKN")
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11);

                    b.HasKey("UserId")
                        .HasName("PRIMARY");

                    b.ToTable("CrmUsers");
                });

            modelBuilder.Entity("Model.Data.Tablo.Crmusersstatus", b =>
                {
                    b.Property<DateTime>("LogDate")
                        .HasColumnType("datetime");

                    b.Property<int>("UserId")
                        .HasColumnType("int(11)");

                    b.Property<int?>("Active")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Dnd0")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Dnd1")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Dnd2")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Dnd3")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Dnd4")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<TimeSpan?>("EndTime")
                        .HasColumnType("time");

                    b.Property<TimeSpan?>("FirstCall")
                        .HasColumnType("time");

                    b.Property<TimeSpan?>("LastCall")
                        .HasColumnType("time");

                    b.Property<int?>("Missed")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("OnPhone")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Query118")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("QueryByTckn")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Rejected")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("SentSms")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<TimeSpan?>("StartTime")
                        .HasColumnType("time");

                    b.Property<int?>("TcknSentSms")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("Working")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.HasKey("LogDate", "UserId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("crmusersstatus");
                });

            modelBuilder.Entity("Model.Data.Tablo.Customer", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<int?>("Agent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'100'");

                    b.Property<int?>("AracAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("BagKurAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("Barkod")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<DateTime?>("BirthDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("CallCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("City")
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4")
                        .HasMaxLength(40);

                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    b.Property<string>("EgmHtml")
                        .HasColumnType("mediumtext");

                    b.Property<string>("EgmMahHtml")
                        .HasColumnType("mediumtext");

                    b.Property<string>("EkAlan1")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("EkAlan2")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("EkAlan3")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<int?>("EmekliAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("EsasNo")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("FatherName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<string>("FileAccount")
                        .HasColumnType("varchar(25) CHARACTER SET utf8mb4")
                        .HasMaxLength(25);

                    b.Property<DateTime?>("FileCloseDate")
                        .HasColumnType("datetime");

                    b.Property<string>("FileCompany")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'KiÅŸi'")
                        .HasMaxLength(5);

                    b.Property<DateTime?>("FileDate")
                        .HasColumnType("datetime");

                    b.Property<string>("FileNo")
                        .HasColumnType("varchar(25) CHARACTER SET utf8mb4")
                        .HasMaxLength(25);

                    b.Property<string>("FileStatus")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("FileStatus2")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("FileType")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<int?>("GroupId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<string>("IcraDairesi")
                        .HasColumnType("varchar(25) CHARACTER SET utf8mb4")
                        .HasMaxLength(25);

                    b.Property<int?>("KamuSgkAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("LastCallDate")
                        .HasColumnType("datetime");

                    b.Property<string>("LastCallExt")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<DateTime?>("LastGsmByTcQueryDate")
                        .HasColumnType("datetime");

                    b.Property<DateTime?>("LastQueryDate")
                        .HasColumnType("datetime");

                    b.Property<DateTime?>("LastTcknSmsDate")
                        .HasColumnType("datetime");

                    b.Property<DateTime?>("LastUpdate")
                        .HasColumnType("timestamp");

                    b.Property<string>("MerNisHtml")
                        .HasColumnType("mediumtext");

                    b.Property<int?>("MessageCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("MotherName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<string>("Name0")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Name3")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Name4")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Name5")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<DateTime?>("NextCallDate")
                        .HasColumnType("datetime");

                    b.Property<string>("Note")
                        .HasColumnType("mediumtext");

                    b.Property<string>("Note2")
                        .HasColumnType("mediumtext");

                    b.Property<string>("Phone0")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int?>("Phone0Checked")
                        .HasColumnType("int(11)");

                    b.Property<string>("Phone1")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone2")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone3")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone4")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone5")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int?>("PromiseAgent")
                        .HasColumnType("int(11)");

                    b.Property<DateTime?>("PromiseDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("PromiseValue")
                        .HasColumnType("int(11)");

                    b.Property<DateTime?>("RotatedDate")
                        .HasColumnType("datetime");

                    b.Property<string>("SafahatHtml")
                        .HasColumnType("mediumtext");

                    b.Property<int?>("SentSms")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("SgkAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("SgkHtml")
                        .HasColumnType("mediumtext");

                    b.Property<int?>("Ssk")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("TcNo")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("TebligatDurumu")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<DateTime?>("TebligatTarihi")
                        .HasColumnType("datetime");

                    b.Property<int?>("Total")
                        .HasColumnType("int(11)");

                    b.Property<string>("UyapCheckResult")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int?>("UyapChecked")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("UyapCheckedDate")
                        .HasColumnType("datetime");

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.HasIndex("GroupId");

                    b.ToTable("Customers");
                });

            modelBuilder.Entity("Model.Data.Tablo.Customernote", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("Agent")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<int?>("AgentNumber")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("AmsgId")
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4")
                        .HasMaxLength(40);

                    b.Property<int?>("CampaingId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("CdrId")
                        .HasColumnType("varchar(32) CHARACTER SET utf8mb4")
                        .HasMaxLength(32);

                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    b.Property<string>("FileAccount")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int?>("IsPhoneCall")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("JobId")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("Note")
                        .HasColumnType("mediumtext");

                    b.Property<int?>("NoteType")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'2'");

                    b.Property<string>("Phone")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'0'")
                        .HasMaxLength(15);

                    b.Property<DateTime?>("PromiseDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("PromisePayed")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("PromiseValue")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("RefId")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("Status")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("Status2")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("TmsgId")
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4")
                        .HasMaxLength(40);

                    b.Property<int?>("TproviderId")
                        .ValueGeneratedOnAdd()
                        .HasColumnName("TProviderId")
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("VmsgId")
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4")
                        .HasMaxLength(40);

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("customernotes");
                });

            modelBuilder.Entity("Model.Data.Tablo.Customerpromise", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("Agent")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<int?>("AgentNumber")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CampaingId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    b.Property<int?>("IsPayed")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("PayedValue")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("PromiseDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("PromiseValue")
                        .HasColumnType("int(11)");

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("customerpromises");
                });

            modelBuilder.Entity("Model.Data.Tablo.Customers118", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("Address")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("Agent")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int?>("AgentNumber")
                        .HasColumnType("int(11)");

                    b.Property<string>("City")
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4")
                        .HasMaxLength(40);

                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Operator")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("Phone")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("State")
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4")
                        .HasMaxLength(40);

                    b.Property<int?>("Status")
                        .HasColumnType("int(11)");

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("customers118");
                });

            modelBuilder.Entity("Model.Data.Tablo.Customersgsmbytc", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("Agent")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int?>("AgentNumber")
                        .HasColumnType("int(11)");

                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    b.Property<string>("Operator")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("Phone")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int?>("Status")
                        .HasColumnType("int(11)");

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("customersgsmbytc");
                });

            modelBuilder.Entity("Model.Data.Tablo.Dndlist", b =>
                {
                    b.Property<int>("DndId")
                        .HasColumnType("int(11)");

                    b.Property<string>("DndName")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.HasKey("DndId")
                        .HasName("PRIMARY");

                    b.ToTable("dndlist");
                });

            modelBuilder.Entity("Model.Data.Tablo.Group", b =>
                {
                    b.Property<int>("GroupId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.HasKey("GroupId")
                        .HasName("PRIMARY");

                    b.ToTable("Groups");
                });

            modelBuilder.Entity("Model.Data.Tablo.Log", b =>
                {
                    b.Property<long>("LogId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("bigint(20)");

                    b.Property<string>("LogComputer")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<DateTime>("LogDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    b.Property<string>("LogDetails")
                        .HasColumnType("mediumtext");

                    b.Property<string>("LogTitle")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<int?>("LogUser")
                        .HasColumnType("int(11)");

                    b.HasKey("LogId")
                        .HasName("PRIMARY");

                    b.ToTable("log");
                });

            modelBuilder.Entity("Model.Data.Tablo.Mcampain", b =>
                {
                    b.Property<int>("McampainId")
                        .ValueGeneratedOnAdd()
                        .HasColumnName("MCampainId")
                        .HasColumnType("int(11)");

                    b.Property<int?>("CallOwnList")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("CampainName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("Details")
                        .HasColumnType("mediumtext");

                    b.Property<int?>("DialedCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("EndDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("EndHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1800'");

                    b.Property<int?>("MaxChannel")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<int?>("MaxRetry")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<int?>("Queue")
                        .HasColumnType("int(11)");

                    b.Property<string>("QueueName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<int?>("RecordCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("StartDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("StartHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'900'");

                    b.Property<int?>("Status")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<string>("Trunk")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<int?>("UserId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.HasKey("McampainId")
                        .HasName("PRIMARY");

                    b.ToTable("mcampains");
                });

            modelBuilder.Entity("Model.Data.Tablo.Mcampainitem", b =>
                {
                    b.Property<int>("McampainItemId")
                        .ValueGeneratedOnAdd()
                        .HasColumnName("MCampainItemId")
                        .HasColumnType("int(11)");

                    b.Property<int?>("Agent")
                        .HasColumnType("int(11)");

                    b.Property<int?>("CallCount0")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallCount1")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallCount2")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("CallDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("CustomerId")
                        .HasColumnType("int(11)");

                    b.Property<int?>("Duration")
                        .HasColumnType("int(11)");

                    b.Property<string>("FileNo")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<int?>("McampainId")
                        .HasColumnName("MCampainId")
                        .HasColumnType("int(11)");

                    b.Property<string>("Name0")
                        .HasColumnType("varchar(120) CHARACTER SET utf8mb4")
                        .HasMaxLength(120);

                    b.Property<string>("Phone0")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone1")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone2")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Result")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Total")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.HasKey("McampainItemId")
                        .HasName("PRIMARY");

                    b.ToTable("mcampainitems");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ocampain", b =>
                {
                    b.Property<int>("OcampainId")
                        .ValueGeneratedOnAdd()
                        .HasColumnName("OCampainId")
                        .HasColumnType("int(11)");

                    b.Property<bool>("Api")
                        .HasColumnType("tinyint(1)");

                    b.Property<int?>("CallAgentsFirst")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallOwnList")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallParents")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("CampainName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("Details")
                        .HasColumnType("mediumtext");

                    b.Property<int?>("DialedCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("EndDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("EndHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1800'");

                    b.Property<int?>("MaxChannel")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<int?>("MaxRetry")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<int?>("Queue")
                        .HasColumnType("int(11)");

                    b.Property<string>("QueueName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("QueueType")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<int?>("RecordCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("StartDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("StartHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'900'");

                    b.Property<int?>("Status")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    b.Property<int?>("TransferToAgent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("Trunk")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<int?>("UserId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.HasKey("OcampainId")
                        .HasName("PRIMARY");

                    b.ToTable("OCampains");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ocampainitem", b =>
                {
                    b.Property<int>("OcampainItemId")
                        .ValueGeneratedOnAdd()
                        .HasColumnName("OCampainItemId")
                        .HasColumnType("int(11)");

                    b.Property<int?>("Agent")
                        .HasColumnType("int(11)");

                    b.Property<int?>("CallCount0")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallCount1")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallCount2")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallCount3")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallCount4")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("CallCount5")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<DateTime?>("CallDate")
                        .HasColumnType("datetime");

                    b.Property<int?>("CustomerId")
                        .HasColumnType("int(11)");

                    b.Property<int?>("Duration")
                        .HasColumnType("int(11)");

                    b.Property<string>("FileNo")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.Property<string>("Name0")
                        .HasColumnType("varchar(120) CHARACTER SET utf8mb4")
                        .HasMaxLength(120);

                    b.Property<string>("Name3")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Name4")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Name5")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<int?>("OcampainId")
                        .HasColumnName("OCampainId")
                        .HasColumnType("int(11)");

                    b.Property<string>("Phone0")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone1")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone2")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone3")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone4")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Phone5")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Result")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Total")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.HasKey("OcampainItemId")
                        .HasName("PRIMARY");

                    b.ToTable("ocampainitems");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofextcomponentconf", b =>
                {
                    b.Property<string>("Subdomain")
                        .HasColumnName("subdomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4");

                    b.Property<string>("Permission")
                        .HasColumnName("permission")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("Secret")
                        .HasColumnName("secret")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<sbyte>("Wildcard")
                        .HasColumnName("wildcard")
                        .HasColumnType("tinyint(4)");

                    b.HasKey("Subdomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofextcomponentconf");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofgroup", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnName("groupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<string>("Description")
                        .HasColumnName("description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.HasKey("GroupName")
                        .HasName("PRIMARY");

                    b.ToTable("ofgroup");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofgroupprop", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnName("groupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("PropValue")
                        .HasColumnName("propValue")
                        .HasColumnType("text");

                    b.HasKey("GroupName", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofgroupprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofgroupuser", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnName("groupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte>("Administrator")
                        .HasColumnName("administrator")
                        .HasColumnType("tinyint(4)");

                    b.HasKey("GroupName", "Username", "Administrator")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofgroupuser");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofid", b =>
                {
                    b.Property<int>("IdType")
                        .HasColumnName("idType")
                        .HasColumnType("int(11)");

                    b.Property<long>("Id")
                        .HasColumnName("id")
                        .HasColumnType("bigint(20)");

                    b.HasKey("IdType")
                        .HasName("PRIMARY");

                    b.ToTable("ofid");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucaffiliation", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnName("roomID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Jid")
                        .HasColumnName("jid")
                        .HasColumnType("text");

                    b.Property<sbyte>("Affiliation")
                        .HasColumnName("affiliation")
                        .HasColumnType("tinyint(4)");

                    b.HasKey("RoomId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });

                    b.ToTable("ofmucaffiliation");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucconversationlog", b =>
                {
                    b.Property<string>("Body")
                        .HasColumnName("body")
                        .HasColumnType("text");

                    b.Property<string>("LogTime")
                        .HasColumnName("logTime")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Nickname")
                        .HasColumnName("nickname")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<long>("RoomId")
                        .HasColumnName("roomID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Sender")
                        .HasColumnName("sender")
                        .HasColumnType("text");

                    b.Property<string>("Subject")
                        .HasColumnName("subject")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.ToTable("ofmucconversationlog");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucmember", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnName("roomID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Jid")
                        .HasColumnName("jid")
                        .HasColumnType("text");

                    b.Property<string>("Email")
                        .HasColumnName("email")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Faqentry")
                        .HasColumnName("faqentry")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("FirstName")
                        .HasColumnName("firstName")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("LastName")
                        .HasColumnName("lastName")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Nickname")
                        .HasColumnName("nickname")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("Url")
                        .HasColumnName("url")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.HasKey("RoomId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });

                    b.ToTable("ofmucmember");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucroom", b =>
                {
                    b.Property<long>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<sbyte>("CanChangeNick")
                        .HasColumnName("canChangeNick")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("CanChangeSubject")
                        .HasColumnName("canChangeSubject")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("CanDiscoverJid")
                        .HasColumnName("canDiscoverJID")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("CanInvite")
                        .HasColumnName("canInvite")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("CanRegister")
                        .HasColumnName("canRegister")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("CreationDate")
                        .HasColumnName("creationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Description")
                        .HasColumnName("description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("EmptyDate")
                        .HasColumnName("emptyDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("LockedDate")
                        .HasColumnName("lockedDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<sbyte>("LogEnabled")
                        .HasColumnName("logEnabled")
                        .HasColumnType("tinyint(4)");

                    b.Property<int>("MaxUsers")
                        .HasColumnName("maxUsers")
                        .HasColumnType("int(11)");

                    b.Property<sbyte>("MembersOnly")
                        .HasColumnName("membersOnly")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("Moderated")
                        .HasColumnName("moderated")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("ModificationDate")
                        .HasColumnName("modificationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("NaturalName")
                        .HasColumnName("naturalName")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<sbyte>("PublicRoom")
                        .HasColumnName("publicRoom")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("RolesToBroadcast")
                        .HasColumnName("rolesToBroadcast")
                        .HasColumnType("tinyint(4)");

                    b.Property<long>("RoomId")
                        .HasColumnName("roomID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("RoomPassword")
                        .HasColumnName("roomPassword")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<string>("Subject")
                        .HasColumnName("subject")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte>("UseReservedNick")
                        .HasColumnName("useReservedNick")
                        .HasColumnType("tinyint(4)");

                    b.HasKey("ServiceId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucroom");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucroomprop", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnName("roomID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("PropValue")
                        .HasColumnName("propValue")
                        .HasColumnType("text");

                    b.HasKey("RoomId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucroomprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucservice", b =>
                {
                    b.Property<string>("Subdomain")
                        .HasColumnName("subdomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4");

                    b.Property<string>("Description")
                        .HasColumnName("description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<sbyte>("IsHidden")
                        .HasColumnName("isHidden")
                        .HasColumnType("tinyint(4)");

                    b.Property<long>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("bigint(20)");

                    b.HasKey("Subdomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofmucservice");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucserviceprop", b =>
                {
                    b.Property<long>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("PropValue")
                        .HasColumnName("propValue")
                        .HasColumnType("text");

                    b.HasKey("ServiceId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucserviceprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofoffline", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<long>("MessageId")
                        .HasColumnName("messageID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("CreationDate")
                        .HasColumnName("creationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<int>("MessageSize")
                        .HasColumnName("messageSize")
                        .HasColumnType("int(11)");

                    b.Property<string>("Stanza")
                        .HasColumnName("stanza")
                        .HasColumnType("text");

                    b.HasKey("Username", "MessageId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofoffline");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpresence", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("OfflineDate")
                        .HasColumnName("offlineDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("OfflinePresence")
                        .HasColumnName("offlinePresence")
                        .HasColumnType("text");

                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofpresence");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofprivacylist", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte>("IsDefault")
                        .HasColumnName("isDefault")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("List")
                        .HasColumnName("list")
                        .HasColumnType("text");

                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofprivacylist");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofprivate", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Namespace")
                        .HasColumnName("namespace")
                        .HasColumnType("varchar(200) CHARACTER SET utf8mb4")
                        .HasMaxLength(200);

                    b.Property<string>("PrivateData")
                        .HasColumnName("privateData")
                        .HasColumnType("text");

                    b.HasKey("Username", "Name", "Namespace")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 100 });

                    b.ToTable("ofprivate");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofproperty", b =>
                {
                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("PropValue")
                        .HasColumnName("propValue")
                        .HasColumnType("text");

                    b.HasKey("Name")
                        .HasName("PRIMARY");

                    b.ToTable("ofproperty");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubaffiliation", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnName("nodeID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Jid")
                        .HasColumnName("jid")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4");

                    b.Property<string>("Affiliation")
                        .HasColumnName("affiliation")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.HasKey("ServiceId", "NodeId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });

                    b.ToTable("ofpubsubaffiliation");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubdefaultconf", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte>("Leaf")
                        .HasColumnName("leaf")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("AccessModel")
                        .HasColumnName("accessModel")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("AssociationPolicy")
                        .HasColumnName("associationPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<sbyte>("DeliverPayloads")
                        .HasColumnName("deliverPayloads")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("Language")
                        .HasColumnName("language")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<int>("MaxItems")
                        .HasColumnName("maxItems")
                        .HasColumnType("int(11)");

                    b.Property<int>("MaxLeafNodes")
                        .HasColumnName("maxLeafNodes")
                        .HasColumnType("int(11)");

                    b.Property<int>("MaxPayloadSize")
                        .HasColumnName("maxPayloadSize")
                        .HasColumnType("int(11)");

                    b.Property<sbyte>("NotifyConfigChanges")
                        .HasColumnName("notifyConfigChanges")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("NotifyDelete")
                        .HasColumnName("notifyDelete")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("NotifyRetract")
                        .HasColumnName("notifyRetract")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("PersistItems")
                        .HasColumnName("persistItems")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("PresenceBased")
                        .HasColumnName("presenceBased")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("PublisherModel")
                        .HasColumnName("publisherModel")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("ReplyPolicy")
                        .HasColumnName("replyPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<sbyte>("SendItemSubscribe")
                        .HasColumnName("sendItemSubscribe")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("SubscriptionEnabled")
                        .HasColumnName("subscriptionEnabled")
                        .HasColumnType("tinyint(4)");

                    b.HasKey("ServiceId", "Leaf")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofpubsubdefaultconf");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubitem", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnName("nodeID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Id")
                        .HasColumnName("id")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("CreationDate")
                        .HasColumnName("creationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Jid")
                        .HasColumnName("jid")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("Payload")
                        .HasColumnName("payload")
                        .HasColumnType("mediumtext");

                    b.HasKey("ServiceId", "NodeId", "Id")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofpubsubitem");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnode", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnName("nodeID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("AccessModel")
                        .HasColumnName("accessModel")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("AssociationPolicy")
                        .HasColumnName("associationPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("BodyXslt")
                        .HasColumnName("bodyXSLT")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte>("ConfigSubscription")
                        .HasColumnName("configSubscription")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("CreationDate")
                        .HasColumnName("creationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Creator")
                        .HasColumnName("creator")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("DataformXslt")
                        .HasColumnName("dataformXSLT")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte>("DeliverPayloads")
                        .HasColumnName("deliverPayloads")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("Description")
                        .HasColumnName("description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("Language")
                        .HasColumnName("language")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<sbyte>("Leaf")
                        .HasColumnName("leaf")
                        .HasColumnType("tinyint(4)");

                    b.Property<int?>("MaxItems")
                        .HasColumnName("maxItems")
                        .HasColumnType("int(11)");

                    b.Property<int?>("MaxLeafNodes")
                        .HasColumnName("maxLeafNodes")
                        .HasColumnType("int(11)");

                    b.Property<int?>("MaxPayloadSize")
                        .HasColumnName("maxPayloadSize")
                        .HasColumnType("int(11)");

                    b.Property<string>("ModificationDate")
                        .HasColumnName("modificationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<sbyte>("NotifyConfigChanges")
                        .HasColumnName("notifyConfigChanges")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("NotifyDelete")
                        .HasColumnName("notifyDelete")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("NotifyRetract")
                        .HasColumnName("notifyRetract")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("Parent")
                        .HasColumnName("parent")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("PayloadType")
                        .HasColumnName("payloadType")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte?>("PersistItems")
                        .HasColumnName("persistItems")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("PresenceBased")
                        .HasColumnName("presenceBased")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("PublisherModel")
                        .HasColumnName("publisherModel")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("ReplyPolicy")
                        .HasColumnName("replyPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<sbyte>("SendItemSubscribe")
                        .HasColumnName("sendItemSubscribe")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("SubscriptionEnabled")
                        .HasColumnName("subscriptionEnabled")
                        .HasColumnType("tinyint(4)");

                    b.HasKey("ServiceId", "NodeId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofpubsubnode");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnodegroup", b =>
                {
                    b.Property<string>("NodeId")
                        .HasColumnName("nodeID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("RosterGroup")
                        .HasColumnName("rosterGroup")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.ToTable("ofpubsubnodegroups");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnodejid", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnName("nodeID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Jid")
                        .HasColumnName("jid")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4");

                    b.Property<string>("AssociationType")
                        .HasColumnName("associationType")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.HasKey("ServiceId", "NodeId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });

                    b.ToTable("ofpubsubnodejids");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubsubscription", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnName("serviceID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnName("nodeID")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("Id")
                        .HasColumnName("id")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<sbyte>("Deliver")
                        .HasColumnName("deliver")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("Digest")
                        .HasColumnName("digest")
                        .HasColumnType("tinyint(4)");

                    b.Property<int>("DigestFrequency")
                        .HasColumnName("digest_frequency")
                        .HasColumnType("int(11)");

                    b.Property<string>("Expire")
                        .HasColumnName("expire")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<sbyte>("IncludeBody")
                        .HasColumnName("includeBody")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("Jid")
                        .HasColumnName("jid")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("Keyword")
                        .HasColumnName("keyword")
                        .HasColumnType("varchar(200) CHARACTER SET utf8mb4")
                        .HasMaxLength(200);

                    b.Property<string>("Owner")
                        .HasColumnName("owner")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("ShowValues")
                        .HasColumnName("showValues")
                        .HasColumnType("varchar(30) CHARACTER SET utf8mb4")
                        .HasMaxLength(30);

                    b.Property<string>("State")
                        .HasColumnName("state")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<sbyte>("SubscriptionDepth")
                        .HasColumnName("subscriptionDepth")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("SubscriptionType")
                        .HasColumnName("subscriptionType")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.HasKey("ServiceId", "NodeId", "Id")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofpubsubsubscription");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofremoteserverconf", b =>
                {
                    b.Property<string>("XmppDomain")
                        .HasColumnName("xmppDomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4");

                    b.Property<string>("Permission")
                        .HasColumnName("permission")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<int?>("RemotePort")
                        .HasColumnName("remotePort")
                        .HasColumnType("int(11)");

                    b.HasKey("XmppDomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofremoteserverconf");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofroster", b =>
                {
                    b.Property<long>("RosterId")
                        .HasColumnName("rosterID")
                        .HasColumnType("bigint(20)");

                    b.Property<sbyte>("Ask")
                        .HasColumnName("ask")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("Jid")
                        .HasColumnName("jid")
                        .HasColumnType("varchar(1024) CHARACTER SET utf8mb4")
                        .HasMaxLength(1024);

                    b.Property<string>("Nick")
                        .HasColumnName("nick")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<sbyte>("Recv")
                        .HasColumnName("recv")
                        .HasColumnType("tinyint(4)");

                    b.Property<sbyte>("Sub")
                        .HasColumnName("sub")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.HasKey("RosterId")
                        .HasName("PRIMARY");

                    b.ToTable("ofroster");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofrostergroup", b =>
                {
                    b.Property<long>("RosterId")
                        .HasColumnName("rosterID")
                        .HasColumnType("bigint(20)");

                    b.Property<sbyte>("Rank")
                        .HasColumnName("rank")
                        .HasColumnType("tinyint(4)");

                    b.Property<string>("GroupName")
                        .HasColumnName("groupName")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.HasKey("RosterId", "Rank")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofrostergroups");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofsaslauthorized", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("Principal")
                        .HasColumnName("principal")
                        .HasColumnType("text");

                    b.HasKey("Username", "Principal")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 200 });

                    b.ToTable("ofsaslauthorized");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofsecurityauditlog", b =>
                {
                    b.Property<long>("MsgId")
                        .HasColumnName("msgID")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Details")
                        .HasColumnName("details")
                        .HasColumnType("text");

                    b.Property<long>("EntryStamp")
                        .HasColumnName("entryStamp")
                        .HasColumnType("bigint(20)");

                    b.Property<string>("Node")
                        .HasColumnName("node")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("Summary")
                        .HasColumnName("summary")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.HasKey("MsgId")
                        .HasName("PRIMARY");

                    b.ToTable("ofsecurityauditlog");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofuser", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("CreationDate")
                        .HasColumnName("creationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Email")
                        .HasColumnName("email")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("EncryptedPassword")
                        .HasColumnName("encryptedPassword")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255);

                    b.Property<string>("ModificationDate")
                        .HasColumnName("modificationDate")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("PlainPassword")
                        .HasColumnName("plainPassword")
                        .HasColumnType("varchar(32) CHARACTER SET utf8mb4")
                        .HasMaxLength(32);

                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofuser");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofuserflag", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("EndTime")
                        .HasColumnName("endTime")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.Property<string>("StartTime")
                        .HasColumnName("startTime")
                        .IsFixedLength()
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15);

                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofuserflag");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofuserprop", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100);

                    b.Property<string>("PropValue")
                        .HasColumnName("propValue")
                        .HasColumnType("text");

                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofuserprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofvcard", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnName("username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64);

                    b.Property<string>("Vcard")
                        .HasColumnName("vcard")
                        .HasColumnType("mediumtext");

                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofvcard");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofversion", b =>
                {
                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50);

                    b.Property<int>("Version")
                        .HasColumnName("version")
                        .HasColumnType("int(11)");

                    b.HasKey("Name")
                        .HasName("PRIMARY");

                    b.ToTable("ofversion");
                });

            modelBuilder.Entity("Model.Data.Tablo.Smsmessage", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("Fixed")
                        .HasColumnName("fixed")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("Header")
                        .HasColumnName("header")
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11);

                    b.Property<string>("Message")
                        .HasColumnName("message")
                        .HasColumnType("varchar(480) CHARACTER SET utf8mb4")
                        .HasMaxLength(480);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("smsmessages");
                });

            modelBuilder.Entity("Model.Data.Tablo.StatusMessages", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("StatusName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("StatusMessages");
                });

            modelBuilder.Entity("Model.Data.Tablo.Tcknsmsmessage", b =>
                {
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    b.Property<string>("Fixed")
                        .HasColumnName("fixed")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10);

                    b.Property<string>("Message")
                        .HasColumnName("message")
                        .HasColumnType("varchar(480) CHARACTER SET utf8mb4")
                        .HasMaxLength(480);

                    b.Property<string>("Name")
                        .HasColumnName("name")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("tcknsmsmessages");
                });

            modelBuilder.Entity("Model.Data.Tablo.Customer", b =>
                {
                    b.HasOne("Model.Data.Tablo.Group", "Group")
                        .WithMany()
                        .HasForeignKey("GroupId");
                });
#pragma warning restore 612, 618
        }
    }
}
