using System;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Migrations;
using Model.Data;

namespace Model.Data.Migrations
{
    partial class InitialCreate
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
                        .HasMaxLength(45)
                        .HasDefaultValueSql("'YOUR_API_KEY'");

                    b.Property<string>("ByPassDays")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("''");

                    b.Property<string>("CompanyName")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasDefaultValueSql("'Anonim'");

                    b.Property<string>("CrmApplicationPath")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasDefaultValueSql("''");

                    b.Property<string>("CrmIncomingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'True'");

                    b.Property<string>("CrmOutgoingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'True'");

                    b.Property<string>("ForceNotes")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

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
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<int?>("ShowFiles")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<string>("SmsEncoding")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(2) CHARACTER SET utf8mb4")
                        .HasMaxLength(2)
                        .HasDefaultValueSql("'TR'");

                    b.Property<string>("SmsHeader")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11)
                        .HasDefaultValueSql("''");

                    b.Property<string>("SmsHeader2")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11)
                        .HasDefaultValueSql("''");

                    b.Property<string>("SmsHeader3")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45)
                        .HasDefaultValueSql("''");

                    b.Property<string>("SmsPassword")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20)
                        .HasDefaultValueSql("''");

                    b.Property<string>("SmsUserName")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20)
                        .HasDefaultValueSql("''");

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
                        .HasMaxLength(10)
                        .HasDefaultValueSql("'2.5.9'");

                    b.Property<string>("_118password")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20)
                        .HasColumnName("118Password");

                    b.Property<string>("_118userName")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20)
                        .HasColumnName("118UserName");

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
                        .HasMaxLength(50)
                        .HasDefaultValueSql("''");

                    b.Property<string>("AutoFilter")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CanSpy")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("''");

                    b.Property<string>("CrmApplicationPath")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasDefaultValueSql("''");

                    b.Property<string>("CrmIncomingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'True'");

                    b.Property<string>("CrmOutgoingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'True'");

                    b.Property<string>("ForceNotes")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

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
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("IsEditor")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("IsPhoneActive")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'True'");

                    b.Property<string>("Password")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20);

                    b.Property<string>("PromiseAgent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'False'");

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
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'True'");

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
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11)
                        .HasColumnName("UserTCKN");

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
                        .HasMaxLength(5)
                        .HasDefaultValueSql("'Kişi'");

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
                        .HasMaxLength(15)
                        .HasDefaultValueSql("'0'");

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
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'")
                        .HasColumnName("TProviderId");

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
                        .HasColumnType("int(11)")
                        .HasColumnName("MCampainId");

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
                        .HasColumnType("int(11)")
                        .HasColumnName("MCampainItemId");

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
                        .HasColumnType("int(11)")
                        .HasColumnName("MCampainId");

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
                        .HasColumnType("int(11)")
                        .HasColumnName("OCampainId");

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

                    b.ToTable("ocampains");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ocampainitem", b =>
                {
                    b.Property<int>("OcampainItemId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasColumnName("OCampainItemId");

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
                        .HasColumnType("int(11)")
                        .HasColumnName("OCampainId");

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
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("subdomain");

                    b.Property<string>("Permission")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("permission");

                    b.Property<string>("Secret")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("secret");

                    b.Property<sbyte>("Wildcard")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("wildcard");

                    b.HasKey("Subdomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofextcomponentconf");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofgroup", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50)
                        .HasColumnName("groupName");

                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("description");

                    b.HasKey("GroupName")
                        .HasName("PRIMARY");

                    b.ToTable("ofgroup");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofgroupprop", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50)
                        .HasColumnName("groupName");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    b.HasKey("GroupName", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofgroupprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofgroupuser", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50)
                        .HasColumnName("groupName");

                    b.Property<string>("Username")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("username");

                    b.Property<sbyte>("Administrator")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("administrator");

                    b.HasKey("GroupName", "Username", "Administrator")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofgroupuser");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofid", b =>
                {
                    b.Property<int>("IdType")
                        .HasColumnType("int(11)")
                        .HasColumnName("idType");

                    b.Property<long>("Id")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("id");

                    b.HasKey("IdType")
                        .HasName("PRIMARY");

                    b.ToTable("ofid");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucaffiliation", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    b.Property<string>("Jid")
                        .HasColumnType("text")
                        .HasColumnName("jid");

                    b.Property<sbyte>("Affiliation")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("affiliation");

                    b.HasKey("RoomId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });

                    b.ToTable("ofmucaffiliation");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucconversationlog", b =>
                {
                    b.Property<string>("Body")
                        .HasColumnType("text")
                        .HasColumnName("body");

                    b.Property<string>("LogTime")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("logTime");

                    b.Property<string>("Nickname")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("nickname");

                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    b.Property<string>("Sender")
                        .HasColumnType("text")
                        .HasColumnName("sender");

                    b.Property<string>("Subject")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("subject");

                    b.ToTable("ofmucconversationlog");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucmember", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    b.Property<string>("Jid")
                        .HasColumnType("text")
                        .HasColumnName("jid");

                    b.Property<string>("Email")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("email");

                    b.Property<string>("Faqentry")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("faqentry");

                    b.Property<string>("FirstName")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("firstName");

                    b.Property<string>("LastName")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("lastName");

                    b.Property<string>("Nickname")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("nickname");

                    b.Property<string>("Url")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("url");

                    b.HasKey("RoomId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });

                    b.ToTable("ofmucmember");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucroom", b =>
                {
                    b.Property<long>("ServiceId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("serviceID");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50)
                        .HasColumnName("name");

                    b.Property<sbyte>("CanChangeNick")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("canChangeNick");

                    b.Property<sbyte>("CanChangeSubject")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("canChangeSubject");

                    b.Property<sbyte>("CanDiscoverJid")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("canDiscoverJID");

                    b.Property<sbyte>("CanInvite")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("canInvite");

                    b.Property<sbyte>("CanRegister")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("canRegister");

                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("creationDate");

                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("description");

                    b.Property<string>("EmptyDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("emptyDate");

                    b.Property<string>("LockedDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("lockedDate");

                    b.Property<sbyte>("LogEnabled")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("logEnabled");

                    b.Property<int>("MaxUsers")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxUsers");

                    b.Property<sbyte>("MembersOnly")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("membersOnly");

                    b.Property<sbyte>("Moderated")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("moderated");

                    b.Property<string>("ModificationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("modificationDate");

                    b.Property<string>("NaturalName")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("naturalName");

                    b.Property<sbyte>("PublicRoom")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("publicRoom");

                    b.Property<sbyte>("RolesToBroadcast")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("rolesToBroadcast");

                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    b.Property<string>("RoomPassword")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50)
                        .HasColumnName("roomPassword");

                    b.Property<string>("Subject")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("subject");

                    b.Property<sbyte>("UseReservedNick")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("useReservedNick");

                    b.HasKey("ServiceId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucroom");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucroomprop", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    b.HasKey("RoomId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucroomprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucservice", b =>
                {
                    b.Property<string>("Subdomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("subdomain");

                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("description");

                    b.Property<sbyte>("IsHidden")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("isHidden");

                    b.Property<long>("ServiceId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("serviceID");

                    b.HasKey("Subdomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofmucservice");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofmucserviceprop", b =>
                {
                    b.Property<long>("ServiceId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("serviceID");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    b.HasKey("ServiceId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucserviceprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofoffline", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<long>("MessageId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("messageID");

                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("creationDate");

                    b.Property<int>("MessageSize")
                        .HasColumnType("int(11)")
                        .HasColumnName("messageSize");

                    b.Property<string>("Stanza")
                        .HasColumnType("text")
                        .HasColumnName("stanza");

                    b.HasKey("Username", "MessageId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofoffline");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpresence", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("OfflineDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("offlineDate");

                    b.Property<string>("OfflinePresence")
                        .HasColumnType("text")
                        .HasColumnName("offlinePresence");

                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofpresence");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofprivacylist", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<sbyte>("IsDefault")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("isDefault");

                    b.Property<string>("List")
                        .HasColumnType("text")
                        .HasColumnName("list");

                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofprivacylist");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofprivate", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("Namespace")
                        .HasColumnType("varchar(200) CHARACTER SET utf8mb4")
                        .HasMaxLength(200)
                        .HasColumnName("namespace");

                    b.Property<string>("PrivateData")
                        .HasColumnType("text")
                        .HasColumnName("privateData");

                    b.HasKey("Username", "Name", "Namespace")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 100 });

                    b.ToTable("ofprivate");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofproperty", b =>
                {
                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    b.HasKey("Name")
                        .HasName("PRIMARY");

                    b.ToTable("ofproperty");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubaffiliation", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("serviceID");

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("nodeID");

                    b.Property<string>("Jid")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("jid");

                    b.Property<string>("Affiliation")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("affiliation");

                    b.HasKey("ServiceId", "NodeId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });

                    b.ToTable("ofpubsubaffiliation");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubdefaultconf", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("serviceID");

                    b.Property<sbyte>("Leaf")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("leaf");

                    b.Property<string>("AccessModel")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("accessModel");

                    b.Property<string>("AssociationPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .HasColumnName("associationPolicy");

                    b.Property<sbyte>("DeliverPayloads")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("deliverPayloads");

                    b.Property<string>("Language")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("language");

                    b.Property<int>("MaxItems")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxItems");

                    b.Property<int>("MaxLeafNodes")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxLeafNodes");

                    b.Property<int>("MaxPayloadSize")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxPayloadSize");

                    b.Property<sbyte>("NotifyConfigChanges")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyConfigChanges");

                    b.Property<sbyte>("NotifyDelete")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyDelete");

                    b.Property<sbyte>("NotifyRetract")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyRetract");

                    b.Property<sbyte>("PersistItems")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("persistItems");

                    b.Property<sbyte>("PresenceBased")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("presenceBased");

                    b.Property<string>("PublisherModel")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .HasColumnName("publisherModel");

                    b.Property<string>("ReplyPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .HasColumnName("replyPolicy");

                    b.Property<sbyte>("SendItemSubscribe")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("sendItemSubscribe");

                    b.Property<sbyte>("SubscriptionEnabled")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("subscriptionEnabled");

                    b.HasKey("ServiceId", "Leaf")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofpubsubdefaultconf");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubitem", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("serviceID");

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("nodeID");

                    b.Property<string>("Id")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("id");

                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("creationDate");

                    b.Property<string>("Jid")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("jid");

                    b.Property<string>("Payload")
                        .HasColumnType("mediumtext")
                        .HasColumnName("payload");

                    b.HasKey("ServiceId", "NodeId", "Id")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofpubsubitem");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnode", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("serviceID");

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("nodeID");

                    b.Property<string>("AccessModel")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("accessModel");

                    b.Property<string>("AssociationPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .HasColumnName("associationPolicy");

                    b.Property<string>("BodyXslt")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("bodyXSLT");

                    b.Property<sbyte>("ConfigSubscription")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("configSubscription");

                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("creationDate");

                    b.Property<string>("Creator")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("creator");

                    b.Property<string>("DataformXslt")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("dataformXSLT");

                    b.Property<sbyte>("DeliverPayloads")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("deliverPayloads");

                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("description");

                    b.Property<string>("Language")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("language");

                    b.Property<sbyte>("Leaf")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("leaf");

                    b.Property<int?>("MaxItems")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxItems");

                    b.Property<int?>("MaxLeafNodes")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxLeafNodes");

                    b.Property<int?>("MaxPayloadSize")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxPayloadSize");

                    b.Property<string>("ModificationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("modificationDate");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50)
                        .HasColumnName("name");

                    b.Property<sbyte>("NotifyConfigChanges")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyConfigChanges");

                    b.Property<sbyte>("NotifyDelete")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyDelete");

                    b.Property<sbyte>("NotifyRetract")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyRetract");

                    b.Property<string>("Parent")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("parent");

                    b.Property<string>("PayloadType")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("payloadType");

                    b.Property<sbyte?>("PersistItems")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("persistItems");

                    b.Property<sbyte>("PresenceBased")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("presenceBased");

                    b.Property<string>("PublisherModel")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .HasColumnName("publisherModel");

                    b.Property<string>("ReplyPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .HasColumnName("replyPolicy");

                    b.Property<sbyte>("SendItemSubscribe")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("sendItemSubscribe");

                    b.Property<sbyte>("SubscriptionEnabled")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("subscriptionEnabled");

                    b.HasKey("ServiceId", "NodeId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofpubsubnode");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnodegroup", b =>
                {
                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("nodeID");

                    b.Property<string>("RosterGroup")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("rosterGroup");

                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("serviceID");

                    b.ToTable("ofpubsubnodegroups");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnodejid", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("serviceID");

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("nodeID");

                    b.Property<string>("Jid")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("jid");

                    b.Property<string>("AssociationType")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasMaxLength(20)
                        .HasColumnName("associationType");

                    b.HasKey("ServiceId", "NodeId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });

                    b.ToTable("ofpubsubnodejids");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubsubscription", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("serviceID");

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("nodeID");

                    b.Property<string>("Id")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("id");

                    b.Property<sbyte>("Deliver")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("deliver");

                    b.Property<sbyte>("Digest")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("digest");

                    b.Property<int>("DigestFrequency")
                        .HasColumnType("int(11)")
                        .HasColumnName("digest_frequency");

                    b.Property<string>("Expire")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("expire");

                    b.Property<sbyte>("IncludeBody")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("includeBody");

                    b.Property<string>("Jid")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("jid");

                    b.Property<string>("Keyword")
                        .HasColumnType("varchar(200) CHARACTER SET utf8mb4")
                        .HasMaxLength(200)
                        .HasColumnName("keyword");

                    b.Property<string>("Owner")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("owner");

                    b.Property<string>("ShowValues")
                        .HasColumnType("varchar(30) CHARACTER SET utf8mb4")
                        .HasMaxLength(30)
                        .HasColumnName("showValues");

                    b.Property<string>("State")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .HasColumnName("state");

                    b.Property<sbyte>("SubscriptionDepth")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("subscriptionDepth");

                    b.Property<string>("SubscriptionType")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("subscriptionType");

                    b.HasKey("ServiceId", "NodeId", "Id")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofpubsubsubscription");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofremoteserverconf", b =>
                {
                    b.Property<string>("XmppDomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("xmppDomain");

                    b.Property<string>("Permission")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("permission");

                    b.Property<int?>("RemotePort")
                        .HasColumnType("int(11)")
                        .HasColumnName("remotePort");

                    b.HasKey("XmppDomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofremoteserverconf");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofroster", b =>
                {
                    b.Property<long>("RosterId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("rosterID");

                    b.Property<sbyte>("Ask")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("ask");

                    b.Property<string>("Jid")
                        .HasColumnType("varchar(1024) CHARACTER SET utf8mb4")
                        .HasMaxLength(1024)
                        .HasColumnName("jid");

                    b.Property<string>("Nick")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("nick");

                    b.Property<sbyte>("Recv")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("recv");

                    b.Property<sbyte>("Sub")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("sub");

                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.HasKey("RosterId")
                        .HasName("PRIMARY");

                    b.ToTable("ofroster");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofrostergroup", b =>
                {
                    b.Property<long>("RosterId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("rosterID");

                    b.Property<sbyte>("Rank")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("rank");

                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("groupName");

                    b.HasKey("RosterId", "Rank")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofrostergroups");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofsaslauthorized", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("Principal")
                        .HasColumnType("text")
                        .HasColumnName("principal");

                    b.HasKey("Username", "Principal")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 200 });

                    b.ToTable("ofsaslauthorized");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofsecurityauditlog", b =>
                {
                    b.Property<long>("MsgId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("msgID");

                    b.Property<string>("Details")
                        .HasColumnType("text")
                        .HasColumnName("details");

                    b.Property<long>("EntryStamp")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("entryStamp");

                    b.Property<string>("Node")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("node");

                    b.Property<string>("Summary")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("summary");

                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.HasKey("MsgId")
                        .HasName("PRIMARY");

                    b.ToTable("ofsecurityauditlog");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofuser", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("creationDate");

                    b.Property<string>("Email")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("email");

                    b.Property<string>("EncryptedPassword")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasMaxLength(255)
                        .HasColumnName("encryptedPassword");

                    b.Property<string>("ModificationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("modificationDate");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("PlainPassword")
                        .HasColumnType("varchar(32) CHARACTER SET utf8mb4")
                        .HasMaxLength(32)
                        .HasColumnName("plainPassword");

                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofuser");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofuserflag", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("EndTime")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("endTime");

                    b.Property<string>("StartTime")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasMaxLength(15)
                        .IsFixedLength(true)
                        .HasColumnName("startTime");

                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofuserflag");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofuserprop", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasMaxLength(100)
                        .HasColumnName("name");

                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofuserprop");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofvcard", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasMaxLength(64)
                        .HasColumnName("username");

                    b.Property<string>("Vcard")
                        .HasColumnType("mediumtext")
                        .HasColumnName("vcard");

                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofvcard");
                });

            modelBuilder.Entity("Model.Data.Tablo.Ofversion", b =>
                {
                    b.Property<string>("Name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasMaxLength(50)
                        .HasColumnName("name");

                    b.Property<int>("Version")
                        .HasColumnType("int(11)")
                        .HasColumnName("version");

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
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("fixed");

                    b.Property<string>("Header")
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasMaxLength(11)
                        .HasColumnName("header");

                    b.Property<string>("Message")
                        .HasColumnType("varchar(480) CHARACTER SET utf8mb4")
                        .HasMaxLength(480)
                        .HasColumnName("message");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45)
                        .HasColumnName("name");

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
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasMaxLength(10)
                        .HasColumnName("fixed");

                    b.Property<string>("Message")
                        .HasColumnType("varchar(480) CHARACTER SET utf8mb4")
                        .HasMaxLength(480)
                        .HasColumnName("message");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45)
                        .HasColumnName("name");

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
