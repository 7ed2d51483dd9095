/*
 * Describes the PhonebookContext schema for a MySQL database as EF Core last recorded it. Each
 * entity is named by its full type name as a string, and each column is given with its CLR type,
 * SQL type, length, server default, key and table name. When a new migration is added, EF Core
 * compares the context's current model with the one BuildModel builds here and emits only the
 * differences, so this method must keep matching the schema the database is expected to have.
 * There are two groups of tables: application tables for settings, users, status, customers,
 * notes, promises, campaigns, logs and SMS texts, and lowercase "of"-prefixed tables whose
 * properties all carry explicit camelCase column names. All entity blocks come first and the one
 * relationship, Customer to Group, comes last. Most application columns with a server default are
 * also marked ValueGeneratedOnAdd, which decides what EF sends on insert.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Storage.ValueConversion;
using System;
using Model.Data;

namespace Model.Data.Migrations
{
    [DbContext(typeof(PhonebookContext))]
    partial class PhonebookContextModelSnapshot : ModelSnapshot
    {
        /// <summary>
        /// Statements here only record configuration on modelBuilder and run no SQL. Entity types
        /// are named by strings, so this model does not need the entity classes to compile. The
        /// generic argument of each Property call fixes nullability: int? or string makes a
        /// nullable column, and a plain int, long, sbyte, bool or DateTime makes a required one.
        /// </summary>
        protected override void BuildModel(ModelBuilder modelBuilder)
        {
#pragma warning disable 612, 618
            // MaxIdentifierLength 64 matches MySQL's limit on identifier length, so EF shortens
            // any constraint or index name it builds that would be longer than 64 characters.
            // ProductVersion only records which EF Core release last wrote this model.
            modelBuilder
                .HasAnnotation("ProductVersion", "3.1.32")
                .HasAnnotation("Relational:MaxIdentifierLength", 64);

            // Maps crmsettings: one auto-increment key and mostly defaulted text columns. Nothing
            // in this mapping limits the table to a single row.
            modelBuilder.Entity("Model.Data.Tablo.Crmsetting", b =>
                {
                    // ValueGeneratedOnAdd on an int key with no default SQL marks the key as
                    // store-generated, which the MySQL provider creates as AUTO_INCREMENT. A new
                    // entity left at RecId 0 gets its value from the database, and EF copies it
                    // back into the entity after SaveChanges. A non-zero value is sent as given.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // Because the property is generated on add, EF leaves ApiKey out of the INSERT
                    // while it is null, and the database writes its quoted literal default. So a
                    // new row cannot be stored with NULL here through EF, though a later update
                    // can set NULL.
                    b.Property<string>("ApiKey")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'API_KEY_PLACEHOLDER'");

                    // Holds text of up to 5 characters, not a number. A new row saved with
                    // ByPassDays null gets '' from the server default, so readers see an empty
                    // string, not null, after the insert.
                    b.Property<string>("ByPassDays")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // A new settings row saved with CompanyName null gets 'Anonim', which uses 6
                    // of the 100 allowed characters. Any non-null value, including '', is sent as
                    // given, and the default is then skipped.
                    b.Property<string>("CompanyName")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'Anonim'");

                    // Up to 100 characters with '' as default. CrmUsers has the same column with
                    // the same length and default, so a value copied between the two tables always
                    // fits.
                    b.Property<string>("CrmApplicationPath")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // The event flags are strings, not bools. varchar(5) holds 'False' (5
                    // characters) and 'True' (4) exactly, and 'False' is the server default. Code
                    // that reads these gets text and must compare or parse it itself.
                    b.Property<string>("CrmIncomingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // The twelve Crm*Event columns, six incoming and six outgoing, appear again on
                    // CrmUsers with identical names, types and defaults.
                    b.Property<string>("CrmIncomingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // A value longer than 5 characters does not fit this column. Depending on the
                    // server's SQL mode, such a write is either rejected or truncated.
                    b.Property<string>("CrmIncomingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Left null on a new row, this flag becomes 'False'. A later update that sets
                    // it to null does store NULL, because server defaults apply only to inserts.
                    b.Property<string>("CrmIncomingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Defaults to 'False', as do the Busy, Canceled, End and Error flags. Only the
                    // Start flag in each direction defaults to 'True'.
                    b.Property<string>("CrmIncomingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // One of only two event flags whose default is 'True'. A settings row inserted
                    // without values reads 'True' here and 'False' in the other five incoming
                    // flags.
                    b.Property<string>("CrmIncomingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'");

                    // The outgoing flags mirror the incoming ones column for column: the same
                    // varchar(5) type and the same 'False' default for every event except Start.
                    b.Property<string>("CrmOutgoingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // After the insert, EF reads the server-filled value back, so once SaveChanges
                    // returns the tracked entity already holds 'False'.
                    b.Property<string>("CrmOutgoingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Defaults apply per column. Supplying a value for one outgoing flag on insert
                    // does not stop the other flags from taking their own server defaults.
                    b.Property<string>("CrmOutgoingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // No IsRequired is recorded for this string, so the column is nullable. It can
                    // only hold NULL if a later update writes NULL, because inserts replace a null
                    // with 'False'.
                    b.Property<string>("CrmOutgoingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // The quoted 'False' default is SQL text, so the database stores the five
                    // letters, not a numeric 0.
                    b.Property<string>("CrmOutgoingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Paired with CrmIncomingStartEvent as the other flag that defaults to 'True'.
                    // A new row reads 'True' here and 'False' in the remaining five outgoing
                    // flags.
                    b.Property<string>("CrmOutgoingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'");

                    // Another text flag with 'False' as default. CrmUsers has the same column with
                    // the same length and default.
                    b.Property<string>("ForceNotes")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // A nullable int whose server default is the quoted '1', which MySQL converts
                    // to the integer 1. A new row with FormVersion null reads back 1. An explicit
                    // 0 is sent as 0, because the CLR default of int? is null, not 0.
                    b.Property<int?>("FormVersion")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // Has no default and is not generated, so EF always includes it in the INSERT,
                    // and a null value is stored as NULL. Values are limited to 20 characters.
                    b.Property<string>("GsmByTcPassword")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // Same 20-character limit as GsmByTcPassword. Both columns stay NULL until
                    // code writes them.
                    b.Property<string>("GsmByTcUserName")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // A text flag here and on CrmUsers, but Customers has a column of the same
                    // name typed int?. The name alone does not tell which type a query returns.
                    b.Property<string>("PromiseAgent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Stored as an int, although the neighbouring flags are 'True'/'False'
                    // strings. A new row gets 0 from the quoted '0' default.
                    b.Property<int?>("ShowFiles")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most two characters. The default 'TR' fills both, so any longer code does
                    // not fit.
                    b.Property<string>("SmsEncoding")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(2)
                        .HasColumnType("varchar(2) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'TR'");

                    // Limited to 11 characters, the same as the header column of smsmessages, so a
                    // header taken from an SMS template fits here unchanged. New rows start with
                    // ''.
                    b.Property<string>("SmsHeader")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(11)
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // Same 11-character limit and '' default as SmsHeader.
                    b.Property<string>("SmsHeader2")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(11)
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // Allows 45 characters, unlike the first two headers. A 20-character value
                    // stored here would not fit into SmsHeader or SmsHeader2.
                    b.Property<string>("SmsHeader3")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // Has a '' server default, unlike GsmByTcPassword and the Tckn credential
                    // columns, which have none. A new row therefore reads '' here but NULL there.
                    b.Property<string>("SmsPassword")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // At most 20 characters with '' as default, matching SmsPassword.
                    b.Property<string>("SmsUserName")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // The Tckn provider columns come in three groups of three: a 45-character Cid,
                    // an 11-character Header and a 45-character Jid. None of them has a default,
                    // so all start as NULL.
                    b.Property<string>("TcknAveaCid")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // 11 characters, the same length as SmsHeader and the smsmessages header
                    // column.
                    b.Property<string>("TcknAveaHeader")
                        .HasMaxLength(11)
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4");

                    // Same 45-character limit as the Cid column of its group.
                    b.Property<string>("TcknAveaJid")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // A nullable int with default 0. Because it is generated on add, a null on
                    // insert becomes 0, so a freshly saved row reads 0 here, not null.
                    b.Property<int?>("TcknProviderId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // The credential columns for the Tckn SMS path have no default. Unlike
                    // SmsPassword, they stay NULL until written.
                    b.Property<string>("TcknSmsPassword")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // 20-character limit, like the other user name columns in this table.
                    b.Property<string>("TcknSmsUserName")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // Second provider group, with the same 45/11/45 layout as the group above.
                    b.Property<string>("TcknTurkcellCid")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // The header columns of all three provider groups share the 11-character
                    // limit.
                    b.Property<string>("TcknTurkcellHeader")
                        .HasMaxLength(11)
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4");

                    // Completes the second group. Like its Cid column, it has no default.
                    b.Property<string>("TcknTurkcellJid")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Third and last provider group, same layout. Provider data lives in fixed
                    // columns here, not in rows of a separate table.
                    b.Property<string>("TcknVodafoneCid")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Another 11-character header. A value that fits one group's header fits any
                    // other group's header.
                    b.Property<string>("TcknVodafoneHeader")
                        .HasMaxLength(11)
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4");

                    // Last of the nine provider columns. All nine stay NULL until written.
                    b.Property<string>("TcknVodafoneJid")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Text of up to 10 characters. A row inserted without a Version gets the
                    // literal default string. Because the value is text, SQL comparisons on it are
                    // lexical, not numeric.
                    b.Property<string>("Version")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(10)
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'2.5.9'");

                    // C# identifiers cannot begin with a digit, so the property has a leading
                    // underscore, and HasColumnName maps it to the real column 118Password.
                    // Renaming the property leaves the column untouched as long as this mapping
                    // stays.
                    b.Property<string>("_118password")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasColumnName("118Password");

                    // Same digit-first mapping. Only the explicit column name, 118UserName,
                    // reaches SQL; the property's own spelling does not.
                    b.Property<string>("_118userName")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasColumnName("118UserName");

                    // MySQL always names a primary key PRIMARY. Recording that name keeps EF from
                    // planning a rename of the constraint.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Lowercase table name. On a server where table names are case-sensitive, raw
                    // SQL must use exactly this spelling.
                    b.ToTable("crmsettings");
                });

            // Maps CrmUsers. Each row repeats the settings table's event flags and adds role
            // flags, counters and limits. Its key is not generated.
            modelBuilder.Entity("Model.Data.Tablo.Crmuser", b =>
                {
                    // Not marked ValueGeneratedOnAdd, so the key is not auto-increment and the
                    // caller must set a unique UserId before inserting. Two new users both left at
                    // 0 collide on the key, either in EF's change tracker or at the PRIMARY key.
                    b.Property<int>("UserId")
                        .HasColumnType("int(11)");

                    // Free text of up to 50 characters with '' as default. The mapping does not
                    // constrain its format.
                    b.Property<string>("AdminTabs")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(50)
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // Text flag with 'False' as default, following the same pattern as the
                    // settings flags.
                    b.Property<string>("AutoFilter")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // A 5-character flag whose default is '', not 'False', so a new user reads an
                    // empty string here. Code that expects only 'True' or 'False' has to handle
                    // this third value.
                    b.Property<string>("CanSpy")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // Per-user column with the same 100-character limit and '' default as the
                    // settings column of the same name.
                    b.Property<string>("CrmApplicationPath")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("''");

                    // This flag and the eleven after it, up to CrmOutgoingStartEvent, match
                    // crmsettings one for one in name, type and default. Values from a settings
                    // row therefore copy into a user row without conversion.
                    b.Property<string>("CrmIncomingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // 'False' by default, like every event flag except the two Start flags.
                    b.Property<string>("CrmIncomingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmIncomingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // A user inserted without this flag reads 'False'. An explicit '' is sent and
                    // stored as ''.
                    b.Property<string>("CrmIncomingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Defaults to 'True', matching the incoming start flag of crmsettings.
                    b.Property<string>("CrmIncomingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'");

                    // The outgoing group starts here, with the same six events in the same order
                    // as the incoming group.
                    b.Property<string>("CrmOutgoingBusyEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingCanceledEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingEndEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingErrorEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    b.Property<string>("CrmOutgoingRingingEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // The second 'True'-default event flag for users, matching crmsettings.
                    b.Property<string>("CrmOutgoingStartEvent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'");

                    // A text flag with 'False' as default, as in crmsettings.
                    b.Property<string>("ForceNotes")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Per-user form version. A user inserted with null gets 1, as in crmsettings.
                    b.Property<int?>("FormVersion")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // A counter that starts at 0 for a new user. It pairs by name with
                    // GsmByTcknLimit, whose default is 10 rather than -1.
                    b.Property<int?>("GsmByTcknCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // The only limit column here with a positive default. A user inserted with
                    // null gets 10 here, while QueryLimit, SmsLimit and TcknSmsLimit get -1.
                    b.Property<int?>("GsmByTcknLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'10'");

                    // Role flag stored as text with 'False' as default. A new user reads 'False'
                    // unless another value is written explicitly.
                    b.Property<string>("IsAdmin")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Same text flag pattern and 'False' default as IsAdmin.
                    b.Property<string>("IsEditor")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Defaults to 'True', unlike most flags on this table.
                    b.Property<string>("IsPhoneActive")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'");

                    // A plain varchar(20) with no default and no value conversion in this mapping.
                    // Whatever string code writes is stored as it is, up to 20 characters.
                    b.Property<string>("Password")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // A text flag here, but an int? column of the same name on Customers.
                    b.Property<string>("PromiseAgent")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'False'");

                    // Starts at 0. Nothing in the mapping ties it to QueryLimit, so any comparison
                    // of the two happens in code.
                    b.Property<int?>("QueryCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // The default is the unquoted -1, which MySQL stores as the integer -1, the
                    // same result the quoted form gives elsewhere. int(11) is signed, so negative
                    // values are valid.
                    b.Property<int?>("QueryLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("-1");

                    // Int flag with default 0, the same as ShowFiles on crmsettings.
                    b.Property<int?>("ShowFiles")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Text flag with 'True' as default, so a new user reads 'True' unless it is
                    // set otherwise.
                    b.Property<string>("ShowOnList")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'True'");

                    // Counter that starts at 0, pairing by name with SmsLimit below.
                    b.Property<int?>("SmsCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Defaults to -1, like QueryLimit.
                    b.Property<int?>("SmsLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("-1");

                    // Counter that starts at 0, pairing by name with TcknSmsLimit.
                    b.Property<int?>("TcknSmsCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Defaults to -1, like the other limits except GsmByTcknLimit.
                    b.Property<int?>("TcknSmsLimit")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("-1");

                    // Property and column differ only in letter case (UserTckn and UserTCKN). The
                    // explicit name keeps the uppercase spelling in SQL. At most 11 characters,
                    // with no default.
                    b.Property<string>("UserTckn")
                        .HasMaxLength(11)
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasColumnName("UserTCKN");

                    // Single-column primary key on the caller-supplied UserId.
                    b.HasKey("UserId")
                        .HasName("PRIMARY");

                    // Mixed-case table name, unlike crmsettings. On a server with case-sensitive
                    // table names, a raw query against crmusers would not find this table.
                    b.ToTable("CrmUsers");
                });

            // Maps crmusersstatus: status values and counters stored per user, keyed by the pair
            // (LogDate, UserId). Neither key column is generated.
            modelBuilder.Entity("Model.Data.Tablo.Crmusersstatus", b =>
                {
                    // Part of the composite key and a required DateTime with no default, so every
                    // insert must supply it. The datetime type keeps seconds, so two rows for the
                    // same user are distinct whenever their LogDate values differ.
                    b.Property<DateTime>("LogDate")
                        .HasColumnType("datetime");

                    // Second key column. No foreign key to CrmUsers is declared in this model, so
                    // the database does not check that the user exists.
                    b.Property<int>("UserId")
                        .HasColumnType("int(11)");

                    // This column and the int counters after it each become 0 when inserted as
                    // null.
                    b.Property<int?>("Active")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // One of five numbered columns, Dnd0 to Dnd4, all int? with default 0. The
                    // mapping declares no link between them and the dndlist table.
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

                    // TimeSpan maps to MySQL time, which holds a time of day or a duration. There
                    // is no default, so it stays NULL until set.
                    b.Property<TimeSpan?>("EndTime")
                        .HasColumnType("time");

                    // Nullable time with no default, like EndTime.
                    b.Property<TimeSpan?>("FirstCall")
                        .HasColumnType("time");

                    // Nullable time. Nothing in the mapping orders it against FirstCall.
                    b.Property<TimeSpan?>("LastCall")
                        .HasColumnType("time");

                    // Counter with default 0.
                    b.Property<int?>("Missed")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Int with default 0, like the counters around it.
                    b.Property<int?>("OnPhone")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // The name starts with letters, so no HasColumnName is needed, unlike the
                    // digit-first 118 columns in crmsettings.
                    b.Property<int?>("Query118")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("QueryByTckn")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Counter with default 0.
                    b.Property<int?>("Rejected")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Counter with default 0. Customers has a column of the same name and default.
                    b.Property<int?>("SentSms")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable time, the last of the four time columns in this table.
                    b.Property<TimeSpan?>("StartTime")
                        .HasColumnType("time");

                    b.Property<int?>("TcknSentSms")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Last of the int columns with default 0.
                    b.Property<int?>("Working")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // The annotation lists one prefix length per key column. 0 means the whole
                    // column is indexed, since neither column is a text type that needs a prefix.
                    // Example: (t, 5) and (t, 6) can both exist, but a second (t, 5) is rejected.
                    b.HasKey("LogDate", "UserId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    // Lowercase table name, matching the entity name in lowercase.
                    b.ToTable("crmusersstatus");
                });

            // Maps Customers, the widest application table: personal fields, up to six phones,
            // file and status fields, several mediumtext columns, and a nullable GroupId that is
            // the only foreign key in the model.
            modelBuilder.Entity("Model.Data.Tablo.Customer", b =>
                {
                    // Auto-increment key. CustomerId columns in other tables hold these values but
                    // are not declared as foreign keys.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // Nullable int that becomes 100 when inserted as null. The default is written
                    // as quoted text and converted to an integer by MySQL.
                    b.Property<int?>("Agent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'100'");

                    // This int flag and BagKurAktif, EmekliAktif, KamuSgkAktif and SgkAktif all
                    // default to 0.
                    b.Property<int?>("AracAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    b.Property<int?>("BagKurAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 45 characters, with no default.
                    b.Property<string>("Barkod")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Nullable datetime with no default. Only the date part is needed to fill it,
                    // since the time is stored along with it.
                    b.Property<DateTime?>("BirthDate")
                        .HasColumnType("datetime");

                    // Counter that starts at 0 on insert.
                    b.Property<int?>("CallCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // 40 characters, the same length as City on customers118.
                    b.Property<string>("City")
                        .HasMaxLength(40)
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4");

                    // timestamp with default current_timestamp(). Left null on insert, it gets the
                    // insert time from the server, and EF reads that time back. MySQL stores
                    // timestamp in UTC and converts it through the session time zone, so sessions
                    // in different zones read different values for the same row.
                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    // mediumtext holds up to 16,777,215 bytes. With utf8mb4 that can mean fewer
                    // characters: text made of four-byte characters fits at most 4,194,303 of
                    // them. No HasMaxLength is set, so EF applies no length of its own.
                    b.Property<string>("EgmHtml")
                        .HasColumnType("mediumtext");

                    // Another mediumtext column with the same 16,777,215-byte limit and no model
                    // length.
                    b.Property<string>("EgmMahHtml")
                        .HasColumnType("mediumtext");

                    // EkAlan1, EkAlan2 and EkAlan3 each hold up to 45 characters and have no
                    // default.
                    b.Property<string>("EkAlan1")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    b.Property<string>("EkAlan2")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    b.Property<string>("EkAlan3")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Int flag with default 0.
                    b.Property<int?>("EmekliAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 15 characters, with no default.
                    b.Property<string>("EsasNo")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // At most 50 characters, the same as MotherName.
                    b.Property<string>("FatherName")
                        .HasMaxLength(50)
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4");

                    // 25 characters here but only 15 in customernotes. A 20-character FileAccount
                    // copied into a note does not fit there.
                    b.Property<string>("FileAccount")
                        .HasMaxLength(25)
                        .HasColumnType("varchar(25) CHARACTER SET utf8mb4");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("FileCloseDate")
                        .HasColumnType("datetime");

                    // Default 'Kişi' is 4 characters. varchar length counts characters, not bytes,
                    // so it fits in 5 even though ş takes two bytes in UTF-8.
                    b.Property<string>("FileCompany")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(5)
                        .HasColumnType("varchar(5) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'Kişi'");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("FileDate")
                        .HasColumnType("datetime");

                    // 25 characters here, 15 in mcampainitems and ocampainitems. A longer file
                    // number cannot be copied into a campaign item unchanged.
                    b.Property<string>("FileNo")
                        .HasMaxLength(25)
                        .HasColumnType("varchar(25) CHARACTER SET utf8mb4");

                    // 15 characters. FileStatus2 below allows 45.
                    b.Property<string>("FileStatus")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("FileStatus2")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // At most 10 characters.
                    b.Property<string>("FileType")
                        .HasMaxLength(10)
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4");

                    // When inserted as null, this becomes group 1. GroupId is also the foreign key
                    // to Groups, configured at the end of this method, so that default refers to
                    // the Groups row whose key is 1. Setting GroupId explicitly skips the default.
                    b.Property<int?>("GroupId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // At most 25 characters, with no default.
                    b.Property<string>("IcraDairesi")
                        .HasMaxLength(25)
                        .HasColumnType("varchar(25) CHARACTER SET utf8mb4");

                    // Int flag with default 0.
                    b.Property<int?>("KamuSgkAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime, written only when code sets it.
                    b.Property<DateTime?>("LastCallDate")
                        .HasColumnType("datetime");

                    // At most 10 characters.
                    b.Property<string>("LastCallExt")
                        .HasMaxLength(10)
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4");

                    // Nullable datetime with no default, like the other Last*Date columns.
                    b.Property<DateTime?>("LastGsmByTcQueryDate")
                        .HasColumnType("datetime");

                    b.Property<DateTime?>("LastQueryDate")
                        .HasColumnType("datetime");

                    b.Property<DateTime?>("LastTcknSmsDate")
                        .HasColumnType("datetime");

                    // timestamp with no default in this mapping and not marked as generated, so EF
                    // writes whatever the entity holds, including NULL. No on-update behaviour is
                    // recorded here.
                    b.Property<DateTime?>("LastUpdate")
                        .HasColumnType("timestamp");

                    // mediumtext with the same 16,777,215-byte limit as the other large text
                    // columns.
                    b.Property<string>("MerNisHtml")
                        .HasColumnType("mediumtext");

                    // Counter that starts at 0.
                    b.Property<int?>("MessageCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 50 characters, with no default.
                    b.Property<string>("MotherName")
                        .HasMaxLength(50)
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4");

                    // The name columns are Name0, Name3, Name4 and Name5; there is no Name1 or
                    // Name2. Each holds 100 characters, while the campaign item tables allow 120
                    // for Name0, so a customer's Name0 always fits there.
                    b.Property<string>("Name0")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    b.Property<string>("Name3")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    b.Property<string>("Name4")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    b.Property<string>("Name5")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("NextCallDate")
                        .HasColumnType("datetime");

                    // Note and Note2 are both mediumtext with no default.
                    b.Property<string>("Note")
                        .HasColumnType("mediumtext");

                    b.Property<string>("Note2")
                        .HasColumnType("mediumtext");

                    // The six phone columns, Phone0 to Phone5, each hold 15 characters as text, so
                    // leading zeros are kept.
                    b.Property<string>("Phone0")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Only Phone0 has a companion Checked column. It is int? with no default, so
                    // it stays NULL until set.
                    b.Property<int?>("Phone0Checked")
                        .HasColumnType("int(11)");

                    b.Property<string>("Phone1")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone2")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone3")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone4")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone5")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // int? here, but a text flag with the same name on crmsettings and CrmUsers.
                    b.Property<int?>("PromiseAgent")
                        .HasColumnType("int(11)");

                    // Nullable datetime. customernotes and customerpromises also have a
                    // PromiseDate column.
                    b.Property<DateTime?>("PromiseDate")
                        .HasColumnType("datetime");

                    // Integer here, while customernotes stores PromiseValue as varchar(15) and
                    // customerpromises as int?. Moving values between them requires parsing.
                    b.Property<int?>("PromiseValue")
                        .HasColumnType("int(11)");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("RotatedDate")
                        .HasColumnType("datetime");

                    // Another mediumtext column, nullable, with no default.
                    b.Property<string>("SafahatHtml")
                        .HasColumnType("mediumtext");

                    // Counter with default 0.
                    b.Property<int?>("SentSms")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Int flag with default 0.
                    b.Property<int?>("SgkAktif")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // mediumtext with no default.
                    b.Property<string>("SgkHtml")
                        .HasColumnType("mediumtext");

                    // Int with default 0.
                    b.Property<int?>("Ssk")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // 15 characters, wider than the 11-character UserTCKN column on CrmUsers.
                    b.Property<string>("TcNo")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // At most 45 characters. TebligatTarihi below is the datetime column next to
                    // it.
                    b.Property<string>("TebligatDurumu")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    b.Property<DateTime?>("TebligatTarihi")
                        .HasColumnType("datetime");

                    // int? here, but varchar(15) in both campaign item tables.
                    b.Property<int?>("Total")
                        .HasColumnType("int(11)");

                    // At most 15 characters, with no default.
                    b.Property<string>("UyapCheckResult")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Int with default 0.
                    b.Property<int?>("UyapChecked")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("UyapCheckedDate")
                        .HasColumnType("datetime");

                    // Single-column primary key on the auto-increment RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Non-unique index on the foreign key column, so many customers can share one
                    // group and lookups by GroupId can use the index. The index name is left to
                    // EF's convention.
                    b.HasIndex("GroupId");

                    // Mixed-case table name. Raw SQL on a case-sensitive server must spell it
                    // Customers.
                    b.ToTable("Customers");
                });

            // Maps customernotes. Each row carries a CustomerId, but no relationship to Customers
            // is configured, so the database neither checks CustomerId nor removes notes when a
            // customer is deleted.
            modelBuilder.Entity("Model.Data.Tablo.Customernote", b =>
                {
                    // Auto-increment key.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // varchar(20) here, while Customers and the campaign item tables store Agent
                    // as int?.
                    b.Property<string>("Agent")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // Int with default 0.
                    b.Property<int?>("AgentNumber")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // AmsgId, TmsgId and VmsgId each hold up to 40 characters and have no default.
                    b.Property<string>("AmsgId")
                        .HasMaxLength(40)
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4");

                    // Int with default 0. No foreign key to either campaign table is declared.
                    b.Property<int?>("CampaingId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 32 characters.
                    b.Property<string>("CdrId")
                        .HasMaxLength(32)
                        .HasColumnType("varchar(32) CHARACTER SET utf8mb4");

                    // Server-stamped timestamp, with the same insert and time-zone behaviour as
                    // Customers.CreatedDate.
                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    // A required int with no default: EF always sends it, and an unset value is
                    // written as 0.
                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    // 15 characters, 10 fewer than Customers.FileAccount.
                    b.Property<string>("FileAccount")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Int with default 0.
                    b.Property<int?>("IsPhoneCall")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 10 characters.
                    b.Property<string>("JobId")
                        .HasMaxLength(10)
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4");

                    // mediumtext, with no model length.
                    b.Property<string>("Note")
                        .HasColumnType("mediumtext");

                    // A note inserted with NoteType null is stored as 2, not 0 or NULL. Only an
                    // explicit value overrides it.
                    b.Property<int?>("NoteType")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'2'");

                    // A text phone column whose default is the string '0', so a note saved without
                    // a phone reads '0' rather than null or ''.
                    b.Property<string>("Phone")
                        .ValueGeneratedOnAdd()
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("PromiseDate")
                        .HasColumnType("datetime");

                    // Int with default 0.
                    b.Property<int?>("PromisePayed")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Text of up to 15 characters here; Customers and customerpromises store
                    // PromiseValue as int?.
                    b.Property<string>("PromiseValue")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // At most 45 characters.
                    b.Property<string>("RefId")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Status and Status2 each hold up to 20 characters and have no default.
                    b.Property<string>("Status")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    b.Property<string>("Status2")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // Same 40-character limit as AmsgId and VmsgId.
                    b.Property<string>("TmsgId")
                        .HasMaxLength(40)
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4");

                    // Property and column differ only in the case of one letter. The explicit name
                    // keeps TProviderId in SQL. Defaults to 0.
                    b.Property<int?>("TproviderId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'")
                        .HasColumnName("TProviderId");

                    // Third message id column, 40 characters, with no default.
                    b.Property<string>("VmsgId")
                        .HasMaxLength(40)
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4");

                    // Single-column primary key on RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("customernotes");
                });

            // Maps customerpromises: a promise date, value and payment state for each CustomerId.
            // Like customernotes, it has no declared foreign key.
            modelBuilder.Entity("Model.Data.Tablo.Customerpromise", b =>
                {
                    // Auto-increment key.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // varchar(20), the same as Agent in customernotes.
                    b.Property<string>("Agent")
                        .HasMaxLength(20)
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4");

                    // Int with default 0.
                    b.Property<int?>("AgentNumber")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Int with default 0.
                    b.Property<int?>("CampaingId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Server-stamped timestamp set on insert when left null.
                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    // A required int with no default. An unset value is written as 0.
                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    // Int with default 0.
                    b.Property<int?>("IsPayed")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Starts at 0 when inserted as null. PromiseValue has no default, so a new
                    // promise reads PromiseValue as written and PayedValue as 0 unless it is
                    // given.
                    b.Property<int?>("PayedValue")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("PromiseDate")
                        .HasColumnType("datetime");

                    // Nullable int with no default.
                    b.Property<int?>("PromiseValue")
                        .HasColumnType("int(11)");

                    // Single-column primary key on RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    b.ToTable("customerpromises");
                });

            // Maps customers118: rows pair a CustomerId with a phone, name, address and operator
            // text. CreatedDate is its only defaulted column.
            modelBuilder.Entity("Model.Data.Tablo.Customers118", b =>
                {
                    // Auto-increment key.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // The widest text column in this table, at 255 characters.
                    b.Property<string>("Address")
                        .HasMaxLength(255)
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4");

                    // 15 characters here, compared with 20 in customernotes and customerpromises.
                    b.Property<string>("Agent")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Nullable int with no default, unlike AgentNumber in customernotes.
                    b.Property<int?>("AgentNumber")
                        .HasColumnType("int(11)");

                    // 40 characters, the same as Customers.City.
                    b.Property<string>("City")
                        .HasMaxLength(40)
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4");

                    // Server-stamped timestamp.
                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    // A required int with no default and no declared foreign key.
                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    // 100 characters, the same as each Customers name column.
                    b.Property<string>("Name")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    // At most 10 characters.
                    b.Property<string>("Operator")
                        .HasMaxLength(10)
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4");

                    // 15 characters, the same as each Customers phone column.
                    b.Property<string>("Phone")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // At most 40 characters.
                    b.Property<string>("State")
                        .HasMaxLength(40)
                        .HasColumnType("varchar(40) CHARACTER SET utf8mb4");

                    // Nullable int with no default.
                    b.Property<int?>("Status")
                        .HasColumnType("int(11)");

                    // Single-column primary key on RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Lowercase table name ending in digits.
                    b.ToTable("customers118");
                });

            // Maps customersgsmbytc, with the same columns as customers118 except Name, Address,
            // City and State.
            modelBuilder.Entity("Model.Data.Tablo.Customersgsmbytc", b =>
                {
                    // Auto-increment key.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // 15 characters, as in customers118.
                    b.Property<string>("Agent")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Nullable int with no default.
                    b.Property<int?>("AgentNumber")
                        .HasColumnType("int(11)");

                    // Server-stamped timestamp.
                    b.Property<DateTime?>("CreatedDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    // Required int with no default.
                    b.Property<int>("CustomerId")
                        .HasColumnType("int(11)");

                    // At most 10 characters.
                    b.Property<string>("Operator")
                        .HasMaxLength(10)
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4");

                    // 15 characters, matching the Customers phone columns.
                    b.Property<string>("Phone")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Nullable int with no default.
                    b.Property<int?>("Status")
                        .HasColumnType("int(11)");

                    // Single-column primary key on RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("customersgsmbytc");
                });

            // A small lookup table. DndId is not store-generated, so the code that inserts a row
            // must choose its id.
            modelBuilder.Entity("Model.Data.Tablo.Dndlist", b =>
                {
                    // Required int key with no ValueGeneratedOnAdd. Inserting an id that already
                    // exists fails on the PRIMARY key.
                    b.Property<int>("DndId")
                        .HasColumnType("int(11)");

                    // At most 15 characters.
                    b.Property<string>("DndName")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Single-column primary key on the caller-chosen DndId.
                    b.HasKey("DndId")
                        .HasName("PRIMARY");

                    b.ToTable("dndlist");
                });

            // Maps Groups. GroupId is auto-increment, and Customer.GroupId points at it through
            // the relationship configured at the end of this method.
            modelBuilder.Entity("Model.Data.Tablo.Group", b =>
                {
                    // Auto-increment key. Customers.GroupId defaults to 1, so the Groups row with
                    // key 1 is the one new customers point at by default.
                    b.Property<int>("GroupId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // At most 45 characters. No unique index is declared, so two groups may have
                    // the same name.
                    b.Property<string>("GroupName")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Single-column primary key on GroupId.
                    b.HasKey("GroupId")
                        .HasName("PRIMARY");

                    // Mixed-case table name.
                    b.ToTable("Groups");
                });

            // Maps log, the only application table with a bigint key, allowing values up to
            // 9,223,372,036,854,775,807 instead of the int limit of 2,147,483,647.
            modelBuilder.Entity("Model.Data.Tablo.Log", b =>
                {
                    // Auto-increment bigint key.
                    b.Property<long>("LogId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("bigint(20)");

                    // At most 45 characters.
                    b.Property<string>("LogComputer")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // A required DateTime that is still generated on add. If it is left at the CLR
                    // default DateTime, EF omits it and the server stamps the insert time; any
                    // other value is stored as given.
                    b.Property<DateTime>("LogDate")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("timestamp")
                        .HasDefaultValueSql("current_timestamp()");

                    // mediumtext with no model length.
                    b.Property<string>("LogDetails")
                        .HasColumnType("mediumtext");

                    // At most 45 characters.
                    b.Property<string>("LogTitle")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Nullable int with no declared foreign key to CrmUsers.
                    b.Property<int?>("LogUser")
                        .HasColumnType("int(11)");

                    // Single-column primary key on LogId.
                    b.HasKey("LogId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("log");
                });

            // Maps mcampains. The property McampainId maps to the column MCampainId, which differs
            // only in letter case.
            modelBuilder.Entity("Model.Data.Tablo.Mcampain", b =>
                {
                    // Auto-increment key. The explicit column name keeps the capital C in SQL.
                    b.Property<int>("McampainId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasColumnName("MCampainId");

                    // Int with default 0.
                    b.Property<int?>("CallOwnList")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 45 characters.
                    b.Property<string>("CampainName")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // mediumtext with no model length.
                    b.Property<string>("Details")
                        .HasColumnType("mediumtext");

                    // This counter and RecordCount both start at 0.
                    b.Property<int?>("DialedCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime. The mapping adds no check that EndDate follows StartDate.
                    b.Property<DateTime?>("EndDate")
                        .HasColumnType("datetime");

                    // Stored as a plain integer with default 1800. The mapping adds no check that
                    // StartHour is lower.
                    b.Property<int?>("EndHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1800'");

                    // Int with default 1.
                    b.Property<int?>("MaxChannel")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // Int with default 1.
                    b.Property<int?>("MaxRetry")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // Nullable int with no default. QueueName below is a separate 45-character
                    // text column.
                    b.Property<int?>("Queue")
                        .HasColumnType("int(11)");

                    b.Property<string>("QueueName")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Counter that starts at 0.
                    b.Property<int?>("RecordCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("StartDate")
                        .HasColumnType("datetime");

                    // Plain integer with default 900.
                    b.Property<int?>("StartHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'900'");

                    // Int with default 1, not 0.
                    b.Property<int?>("Status")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // At most 50 characters.
                    b.Property<string>("Trunk")
                        .HasMaxLength(50)
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4");

                    // Int with default 0 and no declared foreign key.
                    b.Property<int?>("UserId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Single-column primary key on McampainId.
                    b.HasKey("McampainId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("mcampains");
                });

            // Items of mcampains. McampainId here is a nullable int column, MCampainId, with no
            // declared foreign key, so the database does not check that the campaign exists.
            modelBuilder.Entity("Model.Data.Tablo.Mcampainitem", b =>
                {
                    // Auto-increment key mapped to MCampainItemId.
                    b.Property<int>("McampainItemId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasColumnName("MCampainItemId");

                    // int? here, varchar in customernotes.
                    b.Property<int?>("Agent")
                        .HasColumnType("int(11)");

                    // One of three counters, CallCount0 to CallCount2, as many as the Phone0 to
                    // Phone2 columns below. ocampainitems has six of each.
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

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("CallDate")
                        .HasColumnType("datetime");

                    // Nullable int, unlike the required CustomerId of the note and promise tables.
                    b.Property<int?>("CustomerId")
                        .HasColumnType("int(11)");

                    // Nullable int with no default.
                    b.Property<int?>("Duration")
                        .HasColumnType("int(11)");

                    // 15 characters, 10 fewer than Customers.FileNo.
                    b.Property<string>("FileNo")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // 45 characters, the same as Groups.GroupName.
                    b.Property<string>("GroupName")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // Nullable int whose explicit column name MCampainId matches the key column of
                    // mcampains.
                    b.Property<int?>("McampainId")
                        .HasColumnType("int(11)")
                        .HasColumnName("MCampainId");

                    // 120 characters, 20 more than Customers.Name0.
                    b.Property<string>("Name0")
                        .HasMaxLength(120)
                        .HasColumnType("varchar(120) CHARACTER SET utf8mb4");

                    // The three phone columns are Phone0 to Phone2, each 15 characters.
                    b.Property<string>("Phone0")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone1")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone2")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // At most 15 characters.
                    b.Property<string>("Result")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Text of up to 15 characters here, int? on Customers.
                    b.Property<string>("Total")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Single-column primary key on McampainItemId.
                    b.HasKey("McampainItemId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("mcampainitems");
                });

            // Maps OCampains: the same columns as mcampains plus Api, CallAgentsFirst,
            // CallParents, QueueType and TransferToAgent.
            modelBuilder.Entity("Model.Data.Tablo.Ocampain", b =>
                {
                    // Auto-increment key mapped to OCampainId.
                    b.Property<int>("OcampainId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasColumnName("OCampainId");

                    // The only true bool in the application tables: tinyint(1), required, with no
                    // default. EF always sends it, so a new campaign saved without setting Api
                    // stores false (0).
                    b.Property<bool>("Api")
                        .HasColumnType("tinyint(1)");

                    // Int with default 0.
                    b.Property<int?>("CallAgentsFirst")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Int with default 0, as in mcampains.
                    b.Property<int?>("CallOwnList")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Int with default 0.
                    b.Property<int?>("CallParents")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 45 characters.
                    b.Property<string>("CampainName")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // mediumtext with no model length.
                    b.Property<string>("Details")
                        .HasColumnType("mediumtext");

                    // Counter that starts at 0.
                    b.Property<int?>("DialedCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("EndDate")
                        .HasColumnType("datetime");

                    // Plain integer with default 1800, as in mcampains.
                    b.Property<int?>("EndHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1800'");

                    // Int with default 1.
                    b.Property<int?>("MaxChannel")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // Int with default 1.
                    b.Property<int?>("MaxRetry")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // Nullable int with no default.
                    b.Property<int?>("Queue")
                        .HasColumnType("int(11)");

                    // At most 45 characters.
                    b.Property<string>("QueueName")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // At most 10 characters. mcampains has no matching column.
                    b.Property<string>("QueueType")
                        .HasMaxLength(10)
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4");

                    // Counter that starts at 0.
                    b.Property<int?>("RecordCount")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("StartDate")
                        .HasColumnType("datetime");

                    // Plain integer with default 900.
                    b.Property<int?>("StartHour")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'900'");

                    // Int with default 1.
                    b.Property<int?>("Status")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'1'");

                    // Int with default 0.
                    b.Property<int?>("TransferToAgent")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // At most 50 characters.
                    b.Property<string>("Trunk")
                        .HasMaxLength(50)
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4");

                    // Int with default 0 and no declared foreign key.
                    b.Property<int?>("UserId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasDefaultValueSql("'0'");

                    // Single-column primary key on OcampainId.
                    b.HasKey("OcampainId")
                        .HasName("PRIMARY");

                    // Mixed-case table name with two leading capitals. Raw SQL on a case-sensitive
                    // server must match it exactly.
                    b.ToTable("OCampains");
                });

            // Items of OCampains, with six phones, six call counters, and the Name0, Name3, Name4
            // and Name5 set seen on Customers.
            modelBuilder.Entity("Model.Data.Tablo.Ocampainitem", b =>
                {
                    // Auto-increment key mapped to OCampainItemId.
                    b.Property<int>("OcampainItemId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)")
                        .HasColumnName("OCampainItemId");

                    // Nullable int with no default.
                    b.Property<int?>("Agent")
                        .HasColumnType("int(11)");

                    // The six counters CallCount0 to CallCount5 each start at 0, the same number
                    // as the phone columns Phone0 to Phone5.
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

                    // Nullable datetime with no default.
                    b.Property<DateTime?>("CallDate")
                        .HasColumnType("datetime");

                    // Nullable int with no declared foreign key.
                    b.Property<int?>("CustomerId")
                        .HasColumnType("int(11)");

                    // Nullable int with no default.
                    b.Property<int?>("Duration")
                        .HasColumnType("int(11)");

                    // At most 15 characters.
                    b.Property<string>("FileNo")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // 45 characters, the same as Groups.GroupName.
                    b.Property<string>("GroupName")
                        .HasMaxLength(45)
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4");

                    // 120 characters, while Name3 to Name5 below keep the 100 used on Customers.
                    b.Property<string>("Name0")
                        .HasMaxLength(120)
                        .HasColumnType("varchar(120) CHARACTER SET utf8mb4");

                    b.Property<string>("Name3")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    b.Property<string>("Name4")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    b.Property<string>("Name5")
                        .HasMaxLength(100)
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4");

                    // Nullable int mapped to OCampainId, with no declared foreign key.
                    b.Property<int?>("OcampainId")
                        .HasColumnType("int(11)")
                        .HasColumnName("OCampainId");

                    // The six phone columns, Phone0 to Phone5, each hold 15 characters, matching
                    // the Customers phones.
                    b.Property<string>("Phone0")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone1")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone2")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone3")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone4")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    b.Property<string>("Phone5")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // At most 15 characters.
                    b.Property<string>("Result")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Text of up to 15 characters.
                    b.Property<string>("Total")
                        .HasMaxLength(15)
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4");

                    // Single-column primary key on OcampainItemId.
                    b.HasKey("OcampainItemId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("ocampainitems");
                });

            // First of the of-prefixed tables. In this group every property has an explicit column
            // name, and most keys are strings or caller-supplied numbers rather than generated
            // values.
            modelBuilder.Entity("Model.Data.Tablo.Ofextcomponentconf", b =>
                {
                    // String primary key whose length of 95 appears only in the column type. No
                    // HasMaxLength is recorded here, unlike Permission and Secret below.
                    b.Property<string>("Subdomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("subdomain");

                    // At most 10 characters.
                    b.Property<string>("Permission")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("permission")
                        .HasMaxLength(10);

                    // Up to 255 characters, stored as it is given.
                    b.Property<string>("Secret")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("secret")
                        .HasMaxLength(255);

                    // A required sbyte over a signed tinyint, with range -128 to 127. EF always
                    // sends it, so an unset value is stored as 0.
                    b.Property<sbyte>("Wildcard")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("wildcard");

                    // Single-column string primary key.
                    b.HasKey("Subdomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofextcomponentconf");
                });

            // Keyed by the group name itself, so renaming a group changes its key.
            modelBuilder.Entity("Model.Data.Tablo.Ofgroup", b =>
                {
                    // At most 50 characters, and the key of this table.
                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasColumnName("groupName")
                        .HasMaxLength(50);

                    // At most 255 characters.
                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("description")
                        .HasMaxLength(255);

                    // Single-column string primary key.
                    b.HasKey("GroupName")
                        .HasName("PRIMARY");

                    b.ToTable("ofgroup");
                });

            // Name/value properties per group, keyed by (groupName, name).
            modelBuilder.Entity("Model.Data.Tablo.Ofgroupprop", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasColumnName("groupName")
                        .HasMaxLength(50);

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // text holds up to 65,535 bytes and has no length limit in this model.
                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    // Both key columns are varchar, so prefix length 0 indexes each of them whole.
                    b.HasKey("GroupName", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofgroupprop");
                });

            // Group membership rows keyed by all three columns.
            modelBuilder.Entity("Model.Data.Tablo.Ofgroupuser", b =>
                {
                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasColumnName("groupName")
                        .HasMaxLength(50);

                    b.Property<string>("Username")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(100);

                    b.Property<sbyte>("Administrator")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("administrator");

                    // Administrator is part of the key, so the same user can appear twice in one
                    // group with different administrator values: ("g", "u", 0) and ("g", "u", 1)
                    // are both allowed, but a repeat of either is rejected.
                    b.HasKey("GroupName", "Username", "Administrator")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    // Lowercase table name.
                    b.ToTable("ofgroupuser");
                });

            // Keyed by idType alone, so each id type has at most one row holding its id value.
            modelBuilder.Entity("Model.Data.Tablo.Ofid", b =>
                {
                    // Required int key with no generation. The caller chooses it.
                    b.Property<int>("IdType")
                        .HasColumnType("int(11)")
                        .HasColumnName("idType");

                    // A required bigint that is not part of the key and not generated, so EF
                    // writes whatever the entity holds.
                    b.Property<long>("Id")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("id");

                    // Single-column primary key on IdType.
                    b.HasKey("IdType")
                        .HasName("PRIMARY");

                    b.ToTable("ofid");
                });

            // Affiliation rows keyed by (roomID, jid), where jid is a text column.
            modelBuilder.Entity("Model.Data.Tablo.Ofmucaffiliation", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    // text type. MySQL can index it only through a prefix, which the key
                    // annotation below supplies.
                    b.Property<string>("Jid")
                        .HasColumnType("text")
                        .HasColumnName("jid");

                    // Required sbyte, range -128 to 127.
                    b.Property<sbyte>("Affiliation")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("affiliation");

                    // Only the first 70 characters of jid take part in the key. Two jids for the
                    // same room that agree in those 70 characters count as duplicates, and the
                    // second insert fails.
                    b.HasKey("RoomId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });

                    b.ToTable("ofmucaffiliation");
                });

            // Conversation rows with body, sender, nickname, subject and a fixed-length time
            // string. No HasKey appears in this block.
            modelBuilder.Entity("Model.Data.Tablo.Ofmucconversationlog", b =>
                {
                    // text, up to 65,535 bytes.
                    b.Property<string>("Body")
                        .HasColumnType("text")
                        .HasColumnName("body");

                    // Times are kept as 15-character fixed-length strings, not as a date type, so
                    // any conversion to a date happens outside this mapping. IsFixedLength makes
                    // the column char rather than varchar.
                    b.Property<string>("LogTime")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("logTime")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // At most 255 characters.
                    b.Property<string>("Nickname")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("nickname")
                        .HasMaxLength(255);

                    // A required bigint with no declared foreign key to ofmucroom.
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    // text, so it has no length limit in the model.
                    b.Property<string>("Sender")
                        .HasColumnType("text")
                        .HasColumnName("sender");

                    // 255 characters here, while ofmucroom.subject allows 100.
                    b.Property<string>("Subject")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("subject")
                        .HasMaxLength(255);

                    // This block declares no key, so the model records no primary key for this
                    // table.
                    b.ToTable("ofmucconversationlog");
                });

            // Member rows keyed like ofmucaffiliation, by (roomID, jid) with a 70-character prefix
            // on jid.
            modelBuilder.Entity("Model.Data.Tablo.Ofmucmember", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    // text column that is part of the key, which makes the prefix annotation below
                    // necessary.
                    b.Property<string>("Jid")
                        .HasColumnType("text")
                        .HasColumnName("jid");

                    // At most 100 characters, like the other descriptive columns in this table.
                    b.Property<string>("Email")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("email")
                        .HasMaxLength(100);

                    b.Property<string>("Faqentry")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("faqentry")
                        .HasMaxLength(100);

                    b.Property<string>("FirstName")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("firstName")
                        .HasMaxLength(100);

                    b.Property<string>("LastName")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("lastName")
                        .HasMaxLength(100);

                    // At most 255 characters.
                    b.Property<string>("Nickname")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("nickname")
                        .HasMaxLength(255);

                    // At most 100 characters.
                    b.Property<string>("Url")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("url")
                        .HasMaxLength(100);

                    // The same 70-character jid prefix as ofmucaffiliation, so the same collision
                    // rule applies to jids sharing their first 70 characters.
                    b.HasKey("RoomId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });

                    // Lowercase table name.
                    b.ToTable("ofmucmember");
                });

            // Room rows keyed by (serviceID, name), not by roomID.
            modelBuilder.Entity("Model.Data.Tablo.Ofmucroom", b =>
                {
                    // First key column. ofmucservice holds serviceID as an ordinary column, with
                    // no declared foreign key between the two tables.
                    b.Property<long>("ServiceId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("serviceID");

                    // Second key column, at most 50 characters.
                    b.Property<string>("Name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(50);

                    // The can* and similar tinyint(4) columns are required sbytes. EF always sends
                    // them, and unset values are stored as 0.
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

                    // A 15-character fixed-length string, like the other date columns in this
                    // group.
                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("creationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // At most 255 characters.
                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("description")
                        .HasMaxLength(255);

                    // Fixed-length 15-character string.
                    b.Property<string>("EmptyDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("emptyDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // Fixed-length 15-character string.
                    b.Property<string>("LockedDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("lockedDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // Required sbyte.
                    b.Property<sbyte>("LogEnabled")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("logEnabled");

                    // A required int with no default. An unset value is stored as 0.
                    b.Property<int>("MaxUsers")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxUsers");

                    // Required sbyte.
                    b.Property<sbyte>("MembersOnly")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("membersOnly");

                    b.Property<sbyte>("Moderated")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("moderated");

                    // Fixed-length 15-character string.
                    b.Property<string>("ModificationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("modificationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // At most 255 characters.
                    b.Property<string>("NaturalName")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("naturalName")
                        .HasMaxLength(255);

                    b.Property<sbyte>("PublicRoom")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("publicRoom");

                    b.Property<sbyte>("RolesToBroadcast")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("rolesToBroadcast");

                    // The key is (serviceID, name). roomID is an ordinary required bigint with no
                    // index or unique constraint recorded here, and the other muc tables refer to
                    // rooms by this value without a declared foreign key.
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    // Up to 50 characters, stored as given.
                    b.Property<string>("RoomPassword")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasColumnName("roomPassword")
                        .HasMaxLength(50);

                    // 100 characters, while subjects in ofmucconversationlog may be up to 255.
                    b.Property<string>("Subject")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("subject")
                        .HasMaxLength(100);

                    // Required sbyte.
                    b.Property<sbyte>("UseReservedNick")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("useReservedNick");

                    // Both key columns index whole, so the prefix entries are 0.
                    b.HasKey("ServiceId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    // Lowercase table name.
                    b.ToTable("ofmucroom");
                });

            // Name/value properties per room, keyed by (roomID, name).
            modelBuilder.Entity("Model.Data.Tablo.Ofmucroomprop", b =>
                {
                    b.Property<long>("RoomId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("roomID");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // text with no model length.
                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    // Composite key with no prefix, since both columns are fixed-size or varchar.
                    b.HasKey("RoomId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucroomprop");
                });

            // Service rows keyed by subdomain. serviceID is an ordinary required bigint.
            modelBuilder.Entity("Model.Data.Tablo.Ofmucservice", b =>
                {
                    // String key of type varchar(95), with no HasMaxLength recorded.
                    b.Property<string>("Subdomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("subdomain");

                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("description")
                        .HasMaxLength(255);

                    // Required sbyte.
                    b.Property<sbyte>("IsHidden")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("isHidden");

                    // Not part of the key and not generated. EF writes whatever the entity holds.
                    b.Property<long>("ServiceId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("serviceID");

                    // Single-column primary key on Subdomain.
                    b.HasKey("Subdomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofmucservice");
                });

            // Name/value properties per service, keyed by (serviceID, name).
            modelBuilder.Entity("Model.Data.Tablo.Ofmucserviceprop", b =>
                {
                    b.Property<long>("ServiceId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("serviceID");

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // text with no model length.
                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    // Composite key with no prefix.
                    b.HasKey("ServiceId", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofmucserviceprop");
                });

            // Stored messages keyed by (username, messageID).
            modelBuilder.Entity("Model.Data.Tablo.Ofoffline", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    // A required bigint key column with no generation, so the caller chooses each
                    // messageID.
                    b.Property<long>("MessageId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("messageID");

                    // Fixed-length 15-character string.
                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("creationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // A required int. It is not computed from Stanza by this mapping.
                    b.Property<int>("MessageSize")
                        .HasColumnType("int(11)")
                        .HasColumnName("messageSize");

                    // text, up to 65,535 bytes.
                    b.Property<string>("Stanza")
                        .HasColumnType("text")
                        .HasColumnName("stanza");

                    // Composite key. The same messageID may repeat for different usernames.
                    b.HasKey("Username", "MessageId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofoffline");
                });

            // One row per username, holding a fixed-length offline date and a text presence value.
            modelBuilder.Entity("Model.Data.Tablo.Ofpresence", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    // Fixed-length 15-character string.
                    b.Property<string>("OfflineDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("offlineDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // text with no model length.
                    b.Property<string>("OfflinePresence")
                        .HasColumnType("text")
                        .HasColumnName("offlinePresence");

                    // Single-column string primary key.
                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofpresence");
                });

            // Lists keyed by (username, name), each with a default flag and a text body.
            modelBuilder.Entity("Model.Data.Tablo.Ofprivacylist", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // Required sbyte. No constraint limits a user to one row marked as default.
                    b.Property<sbyte>("IsDefault")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("isDefault");

                    // text with no model length.
                    b.Property<string>("List")
                        .HasColumnType("text")
                        .HasColumnName("list");

                    // Composite key with no prefix.
                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofprivacylist");
                });

            // Private data keyed by (username, name, namespace).
            modelBuilder.Entity("Model.Data.Tablo.Ofprivate", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // Up to 200 characters, but only the first 100 take part in the key.
                    b.Property<string>("Namespace")
                        .HasColumnType("varchar(200) CHARACTER SET utf8mb4")
                        .HasColumnName("namespace")
                        .HasMaxLength(200);

                    // text with no model length.
                    b.Property<string>("PrivateData")
                        .HasColumnType("text")
                        .HasColumnName("privateData");

                    // Only the first 100 of namespace's up to 200 characters take part in the key.
                    // Two rows with the same username and name whose namespaces share those 100
                    // characters collide.
                    b.HasKey("Username", "Name", "Namespace")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 100 });

                    b.ToTable("ofprivate");
                });

            // Global name/value properties keyed by name.
            modelBuilder.Entity("Model.Data.Tablo.Ofproperty", b =>
                {
                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // text with no model length.
                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    // Single-column string primary key.
                    b.HasKey("Name")
                        .HasName("PRIMARY");

                    b.ToTable("ofproperty");
                });

            // Affiliations keyed by (serviceID, nodeID, jid).
            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubaffiliation", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("serviceID")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("nodeID")
                        .HasMaxLength(100);

                    // varchar(95) with no HasMaxLength recorded.
                    b.Property<string>("Jid")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("jid");

                    // At most 10 characters.
                    b.Property<string>("Affiliation")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("affiliation")
                        .HasMaxLength(10);

                    // jid is indexed by its first 70 of 95 characters. Two jids on the same node
                    // that share those 70 characters collide.
                    b.HasKey("ServiceId", "NodeId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });

                    // Lowercase table name.
                    b.ToTable("ofpubsubaffiliation");
                });

            // Default node settings keyed by (serviceID, leaf), so each service has at most one
            // row per leaf value.
            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubdefaultconf", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("serviceID")
                        .HasMaxLength(100);

                    // A required sbyte and part of the key.
                    b.Property<sbyte>("Leaf")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("leaf");

                    b.Property<string>("AccessModel")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("accessModel")
                        .HasMaxLength(10);

                    b.Property<string>("AssociationPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasColumnName("associationPolicy")
                        .HasMaxLength(15);

                    b.Property<sbyte>("DeliverPayloads")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("deliverPayloads");

                    b.Property<string>("Language")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("language")
                        .HasMaxLength(255);

                    // A required int here, but int? in ofpubsubnode.
                    b.Property<int>("MaxItems")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxItems");

                    // A required int here, but int? in ofpubsubnode.
                    b.Property<int>("MaxLeafNodes")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxLeafNodes");

                    // A required int here, but int? in ofpubsubnode.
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

                    // A required sbyte here, while ofpubsubnode maps persistItems as nullable.
                    b.Property<sbyte>("PersistItems")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("persistItems");

                    b.Property<sbyte>("PresenceBased")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("presenceBased");

                    b.Property<string>("PublisherModel")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasColumnName("publisherModel")
                        .HasMaxLength(15);

                    b.Property<string>("ReplyPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasColumnName("replyPolicy")
                        .HasMaxLength(15);

                    b.Property<sbyte>("SendItemSubscribe")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("sendItemSubscribe");

                    b.Property<sbyte>("SubscriptionEnabled")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("subscriptionEnabled");

                    // Composite key with no prefix.
                    b.HasKey("ServiceId", "Leaf")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofpubsubdefaultconf");
                });

            // Published items keyed by (serviceID, nodeID, id).
            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubitem", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("serviceID")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("nodeID")
                        .HasMaxLength(100);

                    b.Property<string>("Id")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("id")
                        .HasMaxLength(100);

                    // Fixed-length 15-character string.
                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("creationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    b.Property<string>("Jid")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("jid")
                        .HasMaxLength(255);

                    // mediumtext, allowing up to 16,777,215 bytes, far more than the text columns
                    // in this group.
                    b.Property<string>("Payload")
                        .HasColumnType("mediumtext")
                        .HasColumnName("payload");

                    // All three key columns index whole.
                    b.HasKey("ServiceId", "NodeId", "Id")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofpubsubitem");
                });

            // Node rows keyed by (serviceID, nodeID).
            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnode", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("serviceID")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("nodeID")
                        .HasMaxLength(100);

                    b.Property<string>("AccessModel")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("accessModel")
                        .HasMaxLength(10);

                    b.Property<string>("AssociationPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasColumnName("associationPolicy")
                        .HasMaxLength(15);

                    // At most 100 characters.
                    b.Property<string>("BodyXslt")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("bodyXSLT")
                        .HasMaxLength(100);

                    // Required sbyte.
                    b.Property<sbyte>("ConfigSubscription")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("configSubscription");

                    // Fixed-length 15-character string.
                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("creationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    b.Property<string>("Creator")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("creator")
                        .HasMaxLength(255);

                    // At most 100 characters.
                    b.Property<string>("DataformXslt")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("dataformXSLT")
                        .HasMaxLength(100);

                    b.Property<sbyte>("DeliverPayloads")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("deliverPayloads");

                    b.Property<string>("Description")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("description")
                        .HasMaxLength(255);

                    b.Property<string>("Language")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("language")
                        .HasMaxLength(255);

                    // A required sbyte, but not part of this table's key.
                    b.Property<sbyte>("Leaf")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("leaf");

                    // Nullable here, unlike the required column of the same name in
                    // ofpubsubdefaultconf.
                    b.Property<int?>("MaxItems")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxItems");

                    b.Property<int?>("MaxLeafNodes")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxLeafNodes");

                    b.Property<int?>("MaxPayloadSize")
                        .HasColumnType("int(11)")
                        .HasColumnName("maxPayloadSize");

                    // Fixed-length 15-character string.
                    b.Property<string>("ModificationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("modificationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    b.Property<string>("Name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(50);

                    b.Property<sbyte>("NotifyConfigChanges")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyConfigChanges");

                    b.Property<sbyte>("NotifyDelete")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyDelete");

                    b.Property<sbyte>("NotifyRetract")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("notifyRetract");

                    // Up to 100 characters. It is not declared as a foreign key to another node.
                    b.Property<string>("Parent")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("parent")
                        .HasMaxLength(100);

                    b.Property<string>("PayloadType")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("payloadType")
                        .HasMaxLength(100);

                    // sbyte?, the only nullable tinyint flag in this table.
                    b.Property<sbyte?>("PersistItems")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("persistItems");

                    b.Property<sbyte>("PresenceBased")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("presenceBased");

                    b.Property<string>("PublisherModel")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasColumnName("publisherModel")
                        .HasMaxLength(15);

                    b.Property<string>("ReplyPolicy")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasColumnName("replyPolicy")
                        .HasMaxLength(15);

                    b.Property<sbyte>("SendItemSubscribe")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("sendItemSubscribe");

                    b.Property<sbyte>("SubscriptionEnabled")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("subscriptionEnabled");

                    // Composite key with no prefix.
                    b.HasKey("ServiceId", "NodeId")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofpubsubnode");
                });

            // Roster-group rows per node, with three varchar(100) columns and no HasKey in this
            // block.
            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnodegroup", b =>
                {
                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("nodeID")
                        .HasMaxLength(100);

                    b.Property<string>("RosterGroup")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("rosterGroup")
                        .HasMaxLength(100);

                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("serviceID")
                        .HasMaxLength(100);

                    // With no key declared, the model records no primary key for this table.
                    b.ToTable("ofpubsubnodegroups");
                });

            // Node/jid associations keyed by (serviceID, nodeID, jid).
            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubnodejid", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("serviceID")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("nodeID")
                        .HasMaxLength(100);

                    b.Property<string>("Jid")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("jid");

                    // At most 20 characters.
                    b.Property<string>("AssociationType")
                        .HasColumnType("varchar(20) CHARACTER SET utf8mb4")
                        .HasColumnName("associationType")
                        .HasMaxLength(20);

                    // jid is indexed by its first 70 characters, as in ofpubsubaffiliation.
                    b.HasKey("ServiceId", "NodeId", "Jid")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });

                    b.ToTable("ofpubsubnodejids");
                });

            // Subscriptions keyed by (serviceID, nodeID, id).
            modelBuilder.Entity("Model.Data.Tablo.Ofpubsubsubscription", b =>
                {
                    b.Property<string>("ServiceId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("serviceID")
                        .HasMaxLength(100);

                    b.Property<string>("NodeId")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("nodeID")
                        .HasMaxLength(100);

                    b.Property<string>("Id")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("id")
                        .HasMaxLength(100);

                    // Required sbyte.
                    b.Property<sbyte>("Deliver")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("deliver");

                    b.Property<sbyte>("Digest")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("digest");

                    // The only column in this model whose name uses an underscore,
                    // digest_frequency.
                    b.Property<int>("DigestFrequency")
                        .HasColumnType("int(11)")
                        .HasColumnName("digest_frequency");

                    // Fixed-length 15-character string.
                    b.Property<string>("Expire")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("expire")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    b.Property<sbyte>("IncludeBody")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("includeBody");

                    // At most 255 characters. It is not part of this table's key.
                    b.Property<string>("Jid")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("jid")
                        .HasMaxLength(255);

                    // At most 200 characters.
                    b.Property<string>("Keyword")
                        .HasColumnType("varchar(200) CHARACTER SET utf8mb4")
                        .HasColumnName("keyword")
                        .HasMaxLength(200);

                    b.Property<string>("Owner")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("owner")
                        .HasMaxLength(255);

                    // At most 30 characters.
                    b.Property<string>("ShowValues")
                        .HasColumnType("varchar(30) CHARACTER SET utf8mb4")
                        .HasColumnName("showValues")
                        .HasMaxLength(30);

                    b.Property<string>("State")
                        .HasColumnType("varchar(15) CHARACTER SET utf8mb4")
                        .HasColumnName("state")
                        .HasMaxLength(15);

                    // Required sbyte.
                    b.Property<sbyte>("SubscriptionDepth")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("subscriptionDepth");

                    b.Property<string>("SubscriptionType")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("subscriptionType")
                        .HasMaxLength(10);

                    // All three key columns index whole.
                    b.HasKey("ServiceId", "NodeId", "Id")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                    b.ToTable("ofpubsubsubscription");
                });

            // Remote server settings keyed by xmppDomain.
            modelBuilder.Entity("Model.Data.Tablo.Ofremoteserverconf", b =>
                {
                    // varchar(95) key with no HasMaxLength recorded.
                    b.Property<string>("XmppDomain")
                        .HasColumnType("varchar(95) CHARACTER SET utf8mb4")
                        .HasColumnName("xmppDomain");

                    b.Property<string>("Permission")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("permission")
                        .HasMaxLength(10);

                    // A nullable int, so a row can exist without a port.
                    b.Property<int?>("RemotePort")
                        .HasColumnType("int(11)")
                        .HasColumnName("remotePort");

                    // Single-column string primary key.
                    b.HasKey("XmppDomain")
                        .HasName("PRIMARY");

                    b.ToTable("ofremoteserverconf");
                });

            // Roster rows keyed by a bigint rosterID that the caller supplies.
            modelBuilder.Entity("Model.Data.Tablo.Ofroster", b =>
                {
                    // Required bigint key with no generation.
                    b.Property<long>("RosterId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("rosterID");

                    b.Property<sbyte>("Ask")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("ask");

                    // The widest varchar in the model, at 1024 characters. It is not part of any
                    // key here.
                    b.Property<string>("Jid")
                        .HasColumnType("varchar(1024) CHARACTER SET utf8mb4")
                        .HasColumnName("jid")
                        .HasMaxLength(1024);

                    // At most 255 characters.
                    b.Property<string>("Nick")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("nick")
                        .HasMaxLength(255);

                    // Required sbyte, like Ask and Sub.
                    b.Property<sbyte>("Recv")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("recv");

                    b.Property<sbyte>("Sub")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("sub");

                    // Up to 64 characters, the same length as the username keys elsewhere in this
                    // group. No foreign key is declared.
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    // Single-column primary key on RosterId.
                    b.HasKey("RosterId")
                        .HasName("PRIMARY");

                    b.ToTable("ofroster");
                });

            // Group names per roster row, keyed by (rosterID, rank).
            modelBuilder.Entity("Model.Data.Tablo.Ofrostergroup", b =>
                {
                    b.Property<long>("RosterId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("rosterID");

                    // Part of the key, so a roster row has at most one group name per rank value.
                    b.Property<sbyte>("Rank")
                        .HasColumnType("tinyint(4)")
                        .HasColumnName("rank");

                    // At most 255 characters.
                    b.Property<string>("GroupName")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("groupName")
                        .HasMaxLength(255);

                    // Composite key with no prefix.
                    b.HasKey("RosterId", "Rank")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofrostergroups");
                });

            // Authorized principals per username, keyed by (username, principal).
            modelBuilder.Entity("Model.Data.Tablo.Ofsaslauthorized", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    // A text column used in the key.
                    b.Property<string>("Principal")
                        .HasColumnType("text")
                        .HasColumnName("principal");

                    // principal is indexed by its first 200 characters. Two principals for one
                    // user that share those 200 characters collide.
                    b.HasKey("Username", "Principal")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 200 });

                    b.ToTable("ofsaslauthorized");
                });

            // Audit entries keyed by msgID, which the caller supplies.
            modelBuilder.Entity("Model.Data.Tablo.Ofsecurityauditlog", b =>
                {
                    // Required bigint key with no generation.
                    b.Property<long>("MsgId")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("msgID");

                    // text with no model length.
                    b.Property<string>("Details")
                        .HasColumnType("text")
                        .HasColumnName("details");

                    // A required bigint, not a date type. The mapping does no conversion on it.
                    b.Property<long>("EntryStamp")
                        .HasColumnType("bigint(20)")
                        .HasColumnName("entryStamp");

                    // At most 255 characters.
                    b.Property<string>("Node")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("node")
                        .HasMaxLength(255);

                    b.Property<string>("Summary")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("summary")
                        .HasMaxLength(255);

                    // 64 characters, with no declared foreign key to ofuser.
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    // Single-column primary key on MsgId.
                    b.HasKey("MsgId")
                        .HasName("PRIMARY");

                    b.ToTable("ofsecurityauditlog");
                });

            // User rows keyed by username.
            modelBuilder.Entity("Model.Data.Tablo.Ofuser", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    // Fixed-length 15-character string.
                    b.Property<string>("CreationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("creationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    b.Property<string>("Email")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("email")
                        .HasMaxLength(100);

                    // Up to 255 characters, stored as given.
                    b.Property<string>("EncryptedPassword")
                        .HasColumnType("varchar(255) CHARACTER SET utf8mb4")
                        .HasColumnName("encryptedPassword")
                        .HasMaxLength(255);

                    // Fixed-length 15-character string.
                    b.Property<string>("ModificationDate")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("modificationDate")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // Up to 32 characters, stored as given, with no conversion in this mapping.
                    b.Property<string>("PlainPassword")
                        .HasColumnType("varchar(32) CHARACTER SET utf8mb4")
                        .HasColumnName("plainPassword")
                        .HasMaxLength(32);

                    // Single-column string primary key.
                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofuser");
                });

            // Flags per user, keyed by (username, name), with fixed-length start and end strings.
            modelBuilder.Entity("Model.Data.Tablo.Ofuserflag", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // Fixed-length 15-character string.
                    b.Property<string>("EndTime")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("endTime")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // Fixed-length 15-character string. No check orders it against endTime.
                    b.Property<string>("StartTime")
                        .HasColumnType("char(15) CHARACTER SET utf8mb4")
                        .HasColumnName("startTime")
                        .IsFixedLength(true)
                        .HasMaxLength(15);

                    // Composite key with no prefix.
                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofuserflag");
                });

            // Name/value properties per user, keyed by (username, name).
            modelBuilder.Entity("Model.Data.Tablo.Ofuserprop", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    b.Property<string>("Name")
                        .HasColumnType("varchar(100) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(100);

                    // text with no model length.
                    b.Property<string>("PropValue")
                        .HasColumnType("text")
                        .HasColumnName("propValue");

                    // Composite key with no prefix.
                    b.HasKey("Username", "Name")
                        .HasName("PRIMARY")
                        .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                    b.ToTable("ofuserprop");
                });

            // One row per username holding a mediumtext card.
            modelBuilder.Entity("Model.Data.Tablo.Ofvcard", b =>
                {
                    b.Property<string>("Username")
                        .HasColumnType("varchar(64) CHARACTER SET utf8mb4")
                        .HasColumnName("username")
                        .HasMaxLength(64);

                    // mediumtext, up to 16,777,215 bytes.
                    b.Property<string>("Vcard")
                        .HasColumnType("mediumtext")
                        .HasColumnName("vcard");

                    // Single-column string primary key.
                    b.HasKey("Username")
                        .HasName("PRIMARY");

                    b.ToTable("ofvcard");
                });

            // Rows keyed by name, each with a required int version.
            modelBuilder.Entity("Model.Data.Tablo.Ofversion", b =>
                {
                    b.Property<string>("Name")
                        .HasColumnType("varchar(50) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(50);

                    // A required int. An unset value is stored as 0.
                    b.Property<int>("Version")
                        .HasColumnType("int(11)")
                        .HasColumnName("version");

                    // Single-column string primary key.
                    b.HasKey("Name")
                        .HasName("PRIMARY");

                    b.ToTable("ofversion");
                });

            // Maps smsmessages: name, header, fixed-flag text and a message of up to 480
            // characters. Unlike the other application tables, its columns have explicit lowercase
            // names.
            modelBuilder.Entity("Model.Data.Tablo.Smsmessage", b =>
                {
                    // Auto-increment key.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // At most 10 characters of text.
                    b.Property<string>("Fixed")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("fixed")
                        .HasMaxLength(10);

                    // 11 characters, the same as the SmsHeader columns of crmsettings.
                    b.Property<string>("Header")
                        .HasColumnType("varchar(11) CHARACTER SET utf8mb4")
                        .HasColumnName("header")
                        .HasMaxLength(11);

                    // 480 characters. A message may be longer than one SMS segment; this mapping
                    // does not split it.
                    b.Property<string>("Message")
                        .HasColumnType("varchar(480) CHARACTER SET utf8mb4")
                        .HasColumnName("message")
                        .HasMaxLength(480);

                    // At most 45 characters.
                    b.Property<string>("Name")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(45);

                    // Single-column primary key on RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("smsmessages");
                });

            // Maps StatusMessages: an auto-increment key and one name column.
            modelBuilder.Entity("Model.Data.Tablo.StatusMessages", b =>
                {
                    // Auto-increment key.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // At most 45 characters. The column name is taken from the property as it
                    // stands.
                    b.Property<string>("StatusName")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasMaxLength(45);

                    // Single-column primary key on RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Mixed-case table name.
                    b.ToTable("StatusMessages");
                });

            // Maps tcknsmsmessages, with the same columns as smsmessages except the header.
            modelBuilder.Entity("Model.Data.Tablo.Tcknsmsmessage", b =>
                {
                    // Auto-increment key.
                    b.Property<int>("RecId")
                        .ValueGeneratedOnAdd()
                        .HasColumnType("int(11)");

                    // At most 10 characters.
                    b.Property<string>("Fixed")
                        .HasColumnType("varchar(10) CHARACTER SET utf8mb4")
                        .HasColumnName("fixed")
                        .HasMaxLength(10);

                    // 480 characters, the same as smsmessages.message.
                    b.Property<string>("Message")
                        .HasColumnType("varchar(480) CHARACTER SET utf8mb4")
                        .HasColumnName("message")
                        .HasMaxLength(480);

                    // At most 45 characters.
                    b.Property<string>("Name")
                        .HasColumnType("varchar(45) CHARACTER SET utf8mb4")
                        .HasColumnName("name")
                        .HasMaxLength(45);

                    // Single-column primary key on RecId.
                    b.HasKey("RecId")
                        .HasName("PRIMARY");

                    // Lowercase table name.
                    b.ToTable("tcknsmsmessages");
                });

            // Relationships are configured after every entity block so both ends already exist.
            // Naming Customer again adds to the entity configured above; it does not create a
            // second one.
            modelBuilder.Entity("Model.Data.Tablo.Customer", b =>
                {
                    // Customer to Group is many-to-one through the GroupId property declared
                    // above, so no shadow key is added. Because GroupId is int?, the relationship
                    // is optional, and a customer with GroupId NULL has no group. WithMany() has
                    // no argument, so Group has no navigation back to its customers. No OnDelete
                    // is recorded, so EF's default for optional relationships applies.
                    b.HasOne("Model.Data.Tablo.Group", "Group")
                        .WithMany()
                        .HasForeignKey("GroupId");
                });
#pragma warning restore 612, 618
        }
    }
}
