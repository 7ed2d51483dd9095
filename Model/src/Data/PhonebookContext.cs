/*
 * Maps the phonebook MySQL database for Entity Framework Core. It exposes one DbSet per table, and
 * OnModelCreating declares each table's primary key, database-side default values, key index
 * prefix lengths and fixed-length columns. A context gets its connection in one of two ways: from
 * options passed to the second constructor, or, when those options set no provider, from
 * OnConfiguring. OnConfiguring reads the server address and port through AyarServis and contacts
 * the server to detect its version. The model settings decide what EF sends on insert and what
 * schema it would generate; they do not change an existing database by themselves.
 */
using System;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Model.Data.Tablo;
using Model.Dto.Config;
using Model.Servis;

#nullable disable

namespace Model.Data
{
    /// <summary>
    /// Holds one unit of work against the phonebook database. Like any DbContext, an instance
    /// supports one operation at a time and tracks the entities it loads until it is disposed.
    /// </summary>
    public class PhonebookContext : DbContext
    {
        /// <summary>
        /// Leaves the options empty, so OnConfiguring must supply the provider and connection
        /// string from the application settings.
        /// </summary>
        public PhonebookContext()
        {
        }

        /// <summary>
        /// Takes ready-built options, for example from dependency injection. If those options
        /// already set a provider, IsConfigured is true and OnConfiguring adds nothing.
        /// </summary>
        public PhonebookContext(DbContextOptions<PhonebookContext> options)
            : base(options)
        {
        }

        /// <summary>
        /// EF calls this when the context is first initialized, after the constructor's options
        /// have been applied, so it only fills in what is still missing.
        /// </summary>
        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
        {
            // This guard lets options supplied from outside win. Without it, the settings-based
            // MySQL connection below would override whatever the caller configured.
            if (!optionsBuilder.IsConfigured)
            {
                // The settings are read again for every context configured here, since nothing in
                // this class caches the result. A null uygulamaConfig would throw on the next
                // line.
                UygulamaConfig uygulamaConfig = AyarServis.SelvirenAyarlarınıOku();
                // Only the host and port vary; the user, database name, 60-second connection
                // timeout and password are fixed in the text. Example: ServerIp "db1" and
                // SqlServerPort 3306 give "server=db1;...;port=3306;...". A null field
                // interpolates as an empty string, which leaves "server=" or "port=" blank.
                string connectionString =
                    $"server={uygulamaConfig.ServerIp};user=asistan;database=phonebook;port={uygulamaConfig.SqlServerPort};Connection Timeout=60;password=YOUR_DB_PASSWORD;";
                // AutoDetect opens a connection to read the server version. An unreachable server
                // or a bad port therefore fails here, before any query runs, and each context
                // configured this way costs an extra round trip.
                var serverVersion = Pomelo.EntityFrameworkCore.MySql.Storage.ServerVersion.AutoDetect(connectionString);
                // The detected version tells the Pomelo provider which SQL features it may emit
                // for this server.
                optionsBuilder.UseMySql(connectionString, x => { x.ServerVersion(serverVersion); });
            }
        }

        /// <summary>
        /// Each DbSet maps one table, by convention named after the property unless the entity
        /// class says otherwise. The properties are virtual, so a derived context or a test double
        /// can replace them.
        /// </summary>
        public virtual DbSet<Crmsetting> Crmsettings { get; set; }
        /// <summary>
        /// Crmuser keys are never generated by the database; callers must set UserId before adding
        /// a row.
        /// </summary>
        public virtual DbSet<Crmuser> CrmUsers { get; set; }
        /// <summary>
        /// Holds one row per (LogDate, UserId) pair, per the composite key configured below.
        /// </summary>
        public virtual DbSet<Crmusersstatus> Crmusersstatuses { get; set; }
        public virtual DbSet<Customer> Customers { get; set; }
        public virtual DbSet<Customernote> Customernotes { get; set; }
        public virtual DbSet<Customerpromise> Customerpromises { get; set; }
        public virtual DbSet<Customers118> Customers118s { get; set; }
        public virtual DbSet<Customersgsmbytc> Customersgsmbytcs { get; set; }
        /// <summary>
        /// Dndlist keys, like Crmuser's, must be supplied by the caller.
        /// </summary>
        public virtual DbSet<Dndlist> Dndlists { get; set; }
        public virtual DbSet<Group> Groups { get; set; }
        public virtual DbSet<Log> Logs { get; set; }
        public virtual DbSet<Mcampain> Mcampains { get; set; }
        public virtual DbSet<Mcampainitem> Mcampainitems { get; set; }
        public virtual DbSet<Ocampain> Ocampains { get; set; }
        public virtual DbSet<Ocampainitem> Ocampainitems { get; set; }
        public virtual DbSet<Ofextcomponentconf> Ofextcomponentconfs { get; set; }
        public virtual DbSet<Ofgroup> Ofgroups { get; set; }
        public virtual DbSet<Ofgroupprop> Ofgroupprops { get; set; }
        public virtual DbSet<Ofgroupuser> Ofgroupusers { get; set; }
        public virtual DbSet<Ofid> Ofids { get; set; }
        public virtual DbSet<Ofmucaffiliation> Ofmucaffiliations { get; set; }
        /// <summary>
        /// This entity has no key, so the set can be queried, but its rows cannot be inserted,
        /// updated or deleted through SaveChanges.
        /// </summary>
        public virtual DbSet<Ofmucconversationlog> Ofmucconversationlogs { get; set; }
        public virtual DbSet<Ofmucmember> Ofmucmembers { get; set; }
        public virtual DbSet<Ofmucroom> Ofmucrooms { get; set; }
        public virtual DbSet<Ofmucroomprop> Ofmucroomprops { get; set; }
        public virtual DbSet<Ofmucservice> Ofmucservices { get; set; }
        public virtual DbSet<Ofmucserviceprop> Ofmucserviceprops { get; set; }
        public virtual DbSet<Ofoffline> Ofofflines { get; set; }
        public virtual DbSet<Ofpresence> Ofpresences { get; set; }
        public virtual DbSet<Ofprivacylist> Ofprivacylists { get; set; }
        public virtual DbSet<Ofprivate> Ofprivates { get; set; }
        public virtual DbSet<Ofproperty> Ofproperties { get; set; }
        public virtual DbSet<Ofpubsubaffiliation> Ofpubsubaffiliations { get; set; }
        public virtual DbSet<Ofpubsubdefaultconf> Ofpubsubdefaultconfs { get; set; }
        public virtual DbSet<Ofpubsubitem> Ofpubsubitems { get; set; }
        public virtual DbSet<Ofpubsubnode> Ofpubsubnodes { get; set; }
        /// <summary>
        /// This entity is also keyless and so is read-only through EF.
        /// </summary>
        public virtual DbSet<Ofpubsubnodegroup> Ofpubsubnodegroups { get; set; }
        public virtual DbSet<Ofpubsubnodejid> Ofpubsubnodejids { get; set; }
        public virtual DbSet<Ofpubsubsubscription> Ofpubsubsubscriptions { get; set; }
        public virtual DbSet<Ofremoteserverconf> Ofremoteserverconfs { get; set; }
        public virtual DbSet<Ofroster> Ofrosters { get; set; }
        public virtual DbSet<Ofrostergroup> Ofrostergroups { get; set; }
        public virtual DbSet<Ofsaslauthorized> Ofsaslauthorizeds { get; set; }
        public virtual DbSet<Ofsecurityauditlog> Ofsecurityauditlogs { get; set; }
        public virtual DbSet<Ofuser> Ofusers { get; set; }
        public virtual DbSet<Ofuserflag> Ofuserflags { get; set; }
        public virtual DbSet<Ofuserprop> Ofuserprops { get; set; }
        public virtual DbSet<Ofvcard> Ofvcards { get; set; }
        public virtual DbSet<Ofversion> Ofversions { get; set; }
        public virtual DbSet<Smsmessage> Smsmessages { get; set; }
        /// <summary>
        /// The entity class is StatusMessages while the property is Statusmessages. Only the
        /// property name feeds the conventional table name.
        /// </summary>
        public virtual DbSet<StatusMessages> Statusmessages { get; set; }
        public virtual DbSet<Tcknsmsmessage> Tcknsmsmessages { get; set; }

        /// <summary>
        /// EF builds the model once per context type and caches it for later instances, so changes
        /// here take effect only in a new process.
        /// </summary>
        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            // Each HasDefaultValueSql marks its property as generated on add. When an inserted
            // entity holds the CLR default for the property type (null, 0, false), EF leaves that
            // column out of the INSERT and the database default is stored instead.
            modelBuilder.Entity<Crmsetting>(entity =>
            {
                // MySQL always names a primary key PRIMARY, so this name matches the existing
                // schema.
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");

                entity.Property(e => e.ApiKey).HasDefaultValueSql("'<api-key>'");

                entity.Property(e => e.ByPassDays).HasDefaultValueSql("''");

                entity.Property(e => e.CompanyName).HasDefaultValueSql("'Anonim'");

                entity.Property(e => e.CrmApplicationPath).HasDefaultValueSql("''");

                // The defaults are SQL literals passed through as written. Quoted texts such as
                // 'False' or '0' are converted by the database to the column's type, so their
                // effect depends on that type.
                entity.Property(e => e.CrmIncomingBusyEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingCanceledEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingEndEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingErrorEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingRingingEvent).HasDefaultValueSql("'False'");

                // Start events default to 'True' and the other call events to 'False'. For
                // example, a string property left null gets exactly the text 'True' or 'False' in
                // the new row.
                entity.Property(e => e.CrmIncomingStartEvent).HasDefaultValueSql("'True'");

                entity.Property(e => e.CrmOutgoingBusyEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingCanceledEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingEndEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingErrorEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingRingingEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingStartEvent).HasDefaultValueSql("'True'");

                entity.Property(e => e.ForceNotes).HasDefaultValueSql("'False'");

                // FormVersion and ShowFiles use quoted numerals, so a numeric property left at 0
                // becomes 1 and 0 respectively on insert.
                entity.Property(e => e.FormVersion).HasDefaultValueSql("'1'");

                entity.Property(e => e.PromiseAgent).HasDefaultValueSql("'False'");

                entity.Property(e => e.ShowFiles).HasDefaultValueSql("'0'");

                entity.Property(e => e.SmsEncoding).HasDefaultValueSql("'TR'");

                entity.Property(e => e.SmsHeader).HasDefaultValueSql("''");

                entity.Property(e => e.SmsHeader2).HasDefaultValueSql("''");

                entity.Property(e => e.SmsHeader3).HasDefaultValueSql("''");

                entity.Property(e => e.SmsPassword).HasDefaultValueSql("''");

                entity.Property(e => e.SmsUserName).HasDefaultValueSql("''");

                entity.Property(e => e.TcknProviderId).HasDefaultValueSql("'0'");

                entity.Property(e => e.Version)
                    .HasDefaultValueSql("'2.5.9'");
            });

            // Crmuser repeats Crmsetting's call-event defaults per user and adds counters paired
            // with limits.
            modelBuilder.Entity<Crmuser>(entity =>
            {
                entity.HasKey(e => e.UserId)
                    .HasName("PRIMARY");

                // Without this, EF's key conventions could treat UserId as database-generated.
                // Here every new Crmuser must carry its own UserId, and inserting one that already
                // exists fails on the primary key.
                entity.Property(e => e.UserId).ValueGeneratedNever();

                entity.Property(e => e.AdminTabs).HasDefaultValueSql("''");

                entity.Property(e => e.AutoFilter).HasDefaultValueSql("'False'");

                entity.Property(e => e.CanSpy).HasDefaultValueSql("''");

                entity.Property(e => e.CrmApplicationPath).HasDefaultValueSql("''");

                entity.Property(e => e.CrmIncomingBusyEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingCanceledEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingEndEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingErrorEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingRingingEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmIncomingStartEvent).HasDefaultValueSql("'True'");

                entity.Property(e => e.CrmOutgoingBusyEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingCanceledEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingEndEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingErrorEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingRingingEvent).HasDefaultValueSql("'False'");

                entity.Property(e => e.CrmOutgoingStartEvent).HasDefaultValueSql("'True'");

                entity.Property(e => e.ForceNotes).HasDefaultValueSql("'False'");

                entity.Property(e => e.FormVersion).HasDefaultValueSql("'1'");

                entity.Property(e => e.GsmByTcknCount).HasDefaultValueSql("'0'");

                // GsmByTcknCount starts at 0 against a GsmByTcknLimit of 10, so a new user begins
                // with that whole allowance unused.
                entity.Property(e => e.GsmByTcknLimit).HasDefaultValueSql("'10'");

                entity.Property(e => e.IsAdmin).HasDefaultValueSql("'False'");

                entity.Property(e => e.IsEditor).HasDefaultValueSql("'False'");

                entity.Property(e => e.IsPhoneActive).HasDefaultValueSql("'True'");

                entity.Property(e => e.PromiseAgent).HasDefaultValueSql("'False'");

                entity.Property(e => e.QueryCount).HasDefaultValueSql("'0'");

                // QueryLimit, SmsLimit and TcknSmsLimit default to an unquoted -1, while their
                // counters default to '0'. Under the insert rule above, a numeric limit left at 0
                // is omitted, so the stored row gets -1.
                entity.Property(e => e.QueryLimit).HasDefaultValueSql("-1");

                entity.Property(e => e.ShowFiles).HasDefaultValueSql("'0'");

                entity.Property(e => e.ShowOnList).HasDefaultValueSql("'True'");

                entity.Property(e => e.SmsCount).HasDefaultValueSql("'0'");

                entity.Property(e => e.SmsLimit).HasDefaultValueSql("-1");

                entity.Property(e => e.TcknSmsCount).HasDefaultValueSql("'0'");

                entity.Property(e => e.TcknSmsLimit).HasDefaultValueSql("-1");
            });

            modelBuilder.Entity<Crmusersstatus>(entity =>
            {
                // With the composite key (LogDate, UserId), one user may have many rows as long as
                // LogDate differs. A second row with both values equal is rejected. The prefix
                // annotation has one entry per key column, and 0 means the whole column is
                // indexed.
                entity.HasKey(e => new { e.LogDate, e.UserId })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                entity.Property(e => e.Active).HasDefaultValueSql("'0'");

                // The Dnd0 through Dnd4 counters and the other status counters all start at '0',
                // so a status row inserted with only its key fields set still gets every counter.
                entity.Property(e => e.Dnd0).HasDefaultValueSql("'0'");

                entity.Property(e => e.Dnd1).HasDefaultValueSql("'0'");

                entity.Property(e => e.Dnd2).HasDefaultValueSql("'0'");

                entity.Property(e => e.Dnd3).HasDefaultValueSql("'0'");

                entity.Property(e => e.Dnd4).HasDefaultValueSql("'0'");

                entity.Property(e => e.Missed).HasDefaultValueSql("'0'");

                entity.Property(e => e.OnPhone).HasDefaultValueSql("'0'");

                entity.Property(e => e.Query118).HasDefaultValueSql("'0'");

                entity.Property(e => e.QueryByTckn).HasDefaultValueSql("'0'");

                entity.Property(e => e.Rejected).HasDefaultValueSql("'0'");

                entity.Property(e => e.SentSms).HasDefaultValueSql("'0'");

                entity.Property(e => e.TcknSentSms).HasDefaultValueSql("'0'");

                entity.Property(e => e.Working).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Customer>(entity =>
            {
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");

                // A new customer with Agent left at its CLR default is stored with Agent 100.
                entity.Property(e => e.Agent).HasDefaultValueSql("'100'");

                entity.Property(e => e.AracAktif).HasDefaultValueSql("'0'");

                entity.Property(e => e.BagKurAktif).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount).HasDefaultValueSql("'0'");

                // The database evaluates current_timestamp() at insert. A CreatedDate left at its
                // CLR default therefore gets the database server's clock, not the client's.
                entity.Property(e => e.CreatedDate).HasDefaultValueSql("current_timestamp()");

                entity.Property(e => e.EmekliAktif).HasDefaultValueSql("'0'");

                entity.Property(e => e.FileCompany).HasDefaultValueSql("'KiÅŸi'");

                // A customer inserted without a GroupId is stored in group 1.
                entity.Property(e => e.GroupId).HasDefaultValueSql("'1'");

                entity.Property(e => e.KamuSgkAktif).HasDefaultValueSql("'0'");

                entity.Property(e => e.MessageCount).HasDefaultValueSql("'0'");

                entity.Property(e => e.SentSms).HasDefaultValueSql("'0'");

                entity.Property(e => e.SgkAktif).HasDefaultValueSql("'0'");

                entity.Property(e => e.Ssk).HasDefaultValueSql("'0'");

                entity.Property(e => e.UyapChecked).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Customernote>(entity =>
            {
                // Customer notes and promises each have their own RecId key. Their link to a
                // customer is not configured here, so it comes from conventions on the entity
                // classes, if any.
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");

                entity.Property(e => e.AgentNumber).HasDefaultValueSql("'0'");

                entity.Property(e => e.CampaingId).HasDefaultValueSql("'0'");

                entity.Property(e => e.CreatedDate).HasDefaultValueSql("current_timestamp()");

                entity.Property(e => e.IsPhoneCall).HasDefaultValueSql("'0'");

                // NoteType defaults to '2' while the other note fields default to '0', so a note
                // that leaves NoteType unset is stored as type 2.
                entity.Property(e => e.NoteType).HasDefaultValueSql("'2'");

                entity.Property(e => e.Phone).HasDefaultValueSql("'0'");

                entity.Property(e => e.PromisePayed).HasDefaultValueSql("'0'");

                entity.Property(e => e.TproviderId).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Customerpromise>(entity =>
            {
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");

                entity.Property(e => e.AgentNumber).HasDefaultValueSql("'0'");

                entity.Property(e => e.CampaingId).HasDefaultValueSql("'0'");

                entity.Property(e => e.CreatedDate).HasDefaultValueSql("current_timestamp()");

                // A new promise starts unpaid, with IsPayed and PayedValue both at '0', unless the
                // caller sets non-default values.
                entity.Property(e => e.IsPayed).HasDefaultValueSql("'0'");

                entity.Property(e => e.PayedValue).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Customers118>(entity =>
            {
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");

                // The 118 lookup rows and the GSM-by-TC rows configure only a key and a creation
                // time stamped by the database.
                entity.Property(e => e.CreatedDate).HasDefaultValueSql("current_timestamp()");
            });

            modelBuilder.Entity<Customersgsmbytc>(entity =>
            {
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");

                entity.Property(e => e.CreatedDate).HasDefaultValueSql("current_timestamp()");
            });

            modelBuilder.Entity<Dndlist>(entity =>
            {
                entity.HasKey(e => e.DndId)
                    .HasName("PRIMARY");

                // DndId must be supplied by the caller; EF will not expect the database to
                // generate it.
                entity.Property(e => e.DndId).ValueGeneratedNever();
            });

            modelBuilder.Entity<Group>(entity =>
            {
                // Only the key is configured here; column names and sizes come from conventions or
                // attributes on the Group class.
                entity.HasKey(e => e.GroupId)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Log>(entity =>
            {
                entity.HasKey(e => e.LogId)
                    .HasName("PRIMARY");

                // LogDate is stamped by the database when a log row is inserted with LogDate left
                // at its CLR default.
                entity.Property(e => e.LogDate).HasDefaultValueSql("current_timestamp()");
            });

            modelBuilder.Entity<Mcampain>(entity =>
            {
                entity.HasKey(e => e.McampainId)
                    .HasName("PRIMARY");

                entity.Property(e => e.CallOwnList).HasDefaultValueSql("'0'");

                entity.Property(e => e.DialedCount).HasDefaultValueSql("'0'");

                // StartHour and EndHour default to 900 and 1800 as plain values. This model
                // declares no range rule between them.
                entity.Property(e => e.EndHour).HasDefaultValueSql("'1800'");

                // MaxChannel and MaxRetry default to 1, so an unset campaign dials on one channel
                // with one retry.
                entity.Property(e => e.MaxChannel).HasDefaultValueSql("'1'");

                entity.Property(e => e.MaxRetry).HasDefaultValueSql("'1'");

                entity.Property(e => e.RecordCount).HasDefaultValueSql("'0'");

                entity.Property(e => e.StartHour).HasDefaultValueSql("'900'");

                entity.Property(e => e.Status).HasDefaultValueSql("'1'");

                entity.Property(e => e.UserId).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Mcampainitem>(entity =>
            {
                // Mcampainitem carries three per-item counters (CallCount0 to CallCount2), all
                // starting at '0'.
                entity.HasKey(e => e.McampainItemId)
                    .HasName("PRIMARY");

                entity.Property(e => e.CallCount0).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount1).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount2).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Ocampain>(entity =>
            {
                entity.HasKey(e => e.OcampainId)
                    .HasName("PRIMARY");

                // Ocampain has the same defaults as Mcampain, plus CallAgentsFirst, CallParents
                // and TransferToAgent, which all start at '0'.
                entity.Property(e => e.CallAgentsFirst).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallOwnList).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallParents).HasDefaultValueSql("'0'");

                entity.Property(e => e.DialedCount).HasDefaultValueSql("'0'");

                entity.Property(e => e.EndHour).HasDefaultValueSql("'1800'");

                entity.Property(e => e.MaxChannel).HasDefaultValueSql("'1'");

                entity.Property(e => e.MaxRetry).HasDefaultValueSql("'1'");

                entity.Property(e => e.RecordCount).HasDefaultValueSql("'0'");

                entity.Property(e => e.StartHour).HasDefaultValueSql("'900'");

                entity.Property(e => e.Status).HasDefaultValueSql("'1'");

                entity.Property(e => e.TransferToAgent).HasDefaultValueSql("'0'");

                entity.Property(e => e.UserId).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Ocampainitem>(entity =>
            {
                // Ocampainitem carries six counters (CallCount0 to CallCount5) against
                // Mcampainitem's three. Code that loops over them must use the right count per
                // type.
                entity.HasKey(e => e.OcampainItemId)
                    .HasName("PRIMARY");

                entity.Property(e => e.CallCount0).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount1).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount2).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount3).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount4).HasDefaultValueSql("'0'");

                entity.Property(e => e.CallCount5).HasDefaultValueSql("'0'");
            });

            modelBuilder.Entity<Ofextcomponentconf>(entity =>
            {
                // The key is a text column, so lookups by Find use the exact string.
                entity.HasKey(e => e.Subdomain)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Ofgroup>(entity =>
            {
                entity.HasKey(e => e.GroupName)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Ofgroupprop>(entity =>
            {
                entity.HasKey(e => new { e.GroupName, e.Name })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });
            });

            modelBuilder.Entity<Ofgroupuser>(entity =>
            {
                // Administrator is part of the key, so the same user can appear twice in one
                // group, once for each Administrator value.
                entity.HasKey(e => new { e.GroupName, e.Username, e.Administrator })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });
            });

            modelBuilder.Entity<Ofid>(entity =>
            {
                entity.HasKey(e => e.IdType)
                    .HasName("PRIMARY");

                // IdType is supplied by the caller rather than generated.
                entity.Property(e => e.IdType).ValueGeneratedNever();
            });

            modelBuilder.Entity<Ofmucaffiliation>(entity =>
            {
                // The { 0, 70 } prefix indexes RoomId whole and Jid only by its first 70
                // characters. Two Jids that share those first 70 characters in the same room
                // therefore collide on the primary key.
                entity.HasKey(e => new { e.RoomId, e.Jid })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });
            });

            modelBuilder.Entity<Ofmucconversationlog>(entity =>
            {
                // With no key, EF does not track these entities; reads work, but SaveChanges
                // cannot write them.
                entity.HasNoKey();

                // Maps LogTime to a fixed-length character column (CHAR rather than VARCHAR) in
                // any schema EF generates.
                entity.Property(e => e.LogTime).IsFixedLength();
            });

            modelBuilder.Entity<Ofmucmember>(entity =>
            {
                entity.HasKey(e => new { e.RoomId, e.Jid })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 70 });
            });

            modelBuilder.Entity<Ofmucroom>(entity =>
            {
                entity.HasKey(e => new { e.ServiceId, e.Name })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                // All four room date columns are fixed-length text, so they are compared and
                // stored as padded strings, not as date types.
                entity.Property(e => e.CreationDate).IsFixedLength();

                entity.Property(e => e.EmptyDate).IsFixedLength();

                entity.Property(e => e.LockedDate).IsFixedLength();

                entity.Property(e => e.ModificationDate).IsFixedLength();
            });

            modelBuilder.Entity<Ofmucroomprop>(entity =>
            {
                entity.HasKey(e => new { e.RoomId, e.Name })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });
            });

            modelBuilder.Entity<Ofmucservice>(entity =>
            {
                entity.HasKey(e => e.Subdomain)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Ofmucserviceprop>(entity =>
            {
                entity.HasKey(e => new { e.ServiceId, e.Name })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });
            });

            modelBuilder.Entity<Ofoffline>(entity =>
            {
                // Offline messages are unique per (Username, MessageId); the same MessageId may
                // repeat across users.
                entity.HasKey(e => new { e.Username, e.MessageId })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                entity.Property(e => e.CreationDate).IsFixedLength();
            });

            modelBuilder.Entity<Ofpresence>(entity =>
            {
                // Presence has one row per Username, so saving a second presence for the same user
                // updates it rather than adding one.
                entity.HasKey(e => e.Username)
                    .HasName("PRIMARY");

                entity.Property(e => e.OfflineDate).IsFixedLength();
            });

            modelBuilder.Entity<Ofprivacylist>(entity =>
            {
                entity.HasKey(e => new { e.Username, e.Name })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });
            });

            modelBuilder.Entity<Ofprivate>(entity =>
            {
                // The { 0, 0, 100 } prefix keys Namespace by its first 100 characters only. Two
                // namespaces differing only after character 100 collide for the same Username and
                // Name.
                entity.HasKey(e => new { e.Username, e.Name, e.Namespace })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 100 });
            });

            modelBuilder.Entity<Ofproperty>(entity =>
            {
                entity.HasKey(e => e.Name)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Ofpubsubaffiliation>(entity =>
            {
                // As in the MUC tables, Jid is keyed by its first 70 characters, here within each
                // (ServiceId, NodeId).
                entity.HasKey(e => new { e.ServiceId, e.NodeId, e.Jid })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });
            });

            modelBuilder.Entity<Ofpubsubdefaultconf>(entity =>
            {
                entity.HasKey(e => new { e.ServiceId, e.Leaf })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });
            });

            modelBuilder.Entity<Ofpubsubitem>(entity =>
            {
                // Items are unique per (ServiceId, NodeId, Id), so the same Id may appear under
                // different nodes.
                entity.HasKey(e => new { e.ServiceId, e.NodeId, e.Id })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                entity.Property(e => e.CreationDate).IsFixedLength();
            });

            modelBuilder.Entity<Ofpubsubnode>(entity =>
            {
                entity.HasKey(e => new { e.ServiceId, e.NodeId })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                entity.Property(e => e.CreationDate).IsFixedLength();

                entity.Property(e => e.ModificationDate).IsFixedLength();
            });

            modelBuilder.Entity<Ofpubsubnodegroup>(entity =>
            {
                // This table is keyless and read-only through EF.
                entity.HasNoKey();
            });

            modelBuilder.Entity<Ofpubsubnodejid>(entity =>
            {
                entity.HasKey(e => new { e.ServiceId, e.NodeId, e.Jid })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 70 });
            });

            modelBuilder.Entity<Ofpubsubsubscription>(entity =>
            {
                entity.HasKey(e => new { e.ServiceId, e.NodeId, e.Id })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0, 0 });

                // Expire is stored as fixed-length text, like the other date-like columns in these
                // tables.
                entity.Property(e => e.Expire).IsFixedLength();
            });

            modelBuilder.Entity<Ofremoteserverconf>(entity =>
            {
                entity.HasKey(e => e.XmppDomain)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Ofroster>(entity =>
            {
                entity.HasKey(e => e.RosterId)
                    .HasName("PRIMARY");

                // RosterId is supplied by the caller. Ofrostergroup rows reuse it together with
                // Rank as their key.
                entity.Property(e => e.RosterId).ValueGeneratedNever();
            });

            modelBuilder.Entity<Ofrostergroup>(entity =>
            {
                // One roster entry can belong to several groups, each row distinguished by Rank.
                entity.HasKey(e => new { e.RosterId, e.Rank })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });
            });

            modelBuilder.Entity<Ofsaslauthorized>(entity =>
            {
                // Principal is keyed by its first 200 characters, so long principals for one
                // Username must differ within that prefix.
                entity.HasKey(e => new { e.Username, e.Principal })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 200 });
            });

            modelBuilder.Entity<Ofsecurityauditlog>(entity =>
            {
                entity.HasKey(e => e.MsgId)
                    .HasName("PRIMARY");

                // MsgId must be set by the caller before the audit row is added.
                entity.Property(e => e.MsgId).ValueGeneratedNever();
            });

            modelBuilder.Entity<Ofuser>(entity =>
            {
                entity.HasKey(e => e.Username)
                    .HasName("PRIMARY");

                entity.Property(e => e.CreationDate).IsFixedLength();

                entity.Property(e => e.ModificationDate).IsFixedLength();
            });

            modelBuilder.Entity<Ofuserflag>(entity =>
            {
                entity.HasKey(e => new { e.Username, e.Name })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });

                // Flag start and end times are fixed-length text, so ordering them relies on
                // string comparison in a consistent format.
                entity.Property(e => e.EndTime).IsFixedLength();

                entity.Property(e => e.StartTime).IsFixedLength();
            });

            modelBuilder.Entity<Ofuserprop>(entity =>
            {
                entity.HasKey(e => new { e.Username, e.Name })
                    .HasName("PRIMARY")
                    .HasAnnotation("MySql:IndexPrefixLength", new[] { 0, 0 });
            });

            modelBuilder.Entity<Ofvcard>(entity =>
            {
                entity.HasKey(e => e.Username)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Ofversion>(entity =>
            {
                entity.HasKey(e => e.Name)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Smsmessage>(entity =>
            {
                // The last three entities declare only their RecId key and no defaults. EF
                // therefore sends each non-key column as the entity holds it on insert.
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<StatusMessages>(entity =>
            {
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");
            });

            modelBuilder.Entity<Tcknsmsmessage>(entity =>
            {
                entity.HasKey(e => e.RecId)
                    .HasName("PRIMARY");
            });
        }
    }
}
