// Stands in for Pomelo.EntityFrameworkCore.MySql 3.2 (EF Core 3.1 provider for MySQL/MariaDB): UseMySql,
// MySqlDbContextOptionsBuilder.ServerVersion and ServerVersion.AutoDetect, the members PhonebookContext calls,
// with a small EF Core 3.1 relational provider over MySql.Data behind them.
using System;
using System.Data;
using System.Data.Common;
using System.Threading;
using System.Threading.Tasks;
using System.Linq;
using System.Text;
using System.Collections.Generic;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Diagnostics;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata.Conventions.Infrastructure;
using Microsoft.EntityFrameworkCore.Query;
using Microsoft.EntityFrameworkCore.Query.SqlExpressions;
using Microsoft.EntityFrameworkCore.Storage;
using Microsoft.EntityFrameworkCore.Update;
using Microsoft.Extensions.DependencyInjection;
using MySql.Data.MySqlClient;
using Pomelo.EntityFrameworkCore.MySql.Infrastructure;
using Pomelo.EntityFrameworkCore.MySql.Storage;
using Pomelo.EntityFrameworkCore.MySql.Update;
using Pomelo.EntityFrameworkCore.MySql.Query;

namespace Microsoft.EntityFrameworkCore
{
    public static class MySqlDbContextOptionsExtensions
    {
        /// <summary>Points the context at a MySQL/MariaDB database through MySql.Data.</summary>
        public static DbContextOptionsBuilder UseMySql(this DbContextOptionsBuilder optionsBuilder, string connectionString,
            Action<MySqlDbContextOptionsBuilder> mySqlOptionsAction = null)
        {
            var extension = (MySqlOptionsExtension)(optionsBuilder.Options.FindExtension<MySqlOptionsExtension>() ?? new MySqlOptionsExtension())
                .WithConnectionString(connectionString);
            ((IDbContextOptionsBuilderInfrastructure)optionsBuilder).AddOrUpdateExtension(extension);
            mySqlOptionsAction?.Invoke(new MySqlDbContextOptionsBuilder(optionsBuilder));
            return optionsBuilder;
        }
    }
}

namespace Pomelo.EntityFrameworkCore.MySql.Storage
{
    /// <summary>Version and kind (MySQL or MariaDB) of the server the SQL is written for.</summary>
    public class ServerVersion
    {
        public ServerVersion(Version version, bool isMariaDb)
        {
            Version = version;
            IsMariaDb = isMariaDb;
        }

        public Version Version { get; }
        public bool IsMariaDb { get; }

        /// <summary>Opens a connection and asks the server for its version.</summary>
        public static ServerVersion AutoDetect(string connectionString)
        {
            using (var connection = new MySqlConnection(connectionString))
            {
                connection.Open();
                using (var command = connection.CreateCommand())
                {
                    command.CommandText = "SELECT VERSION()";
                    return Parse((string)command.ExecuteScalar());
                }
            }
        }

        /// <summary>Reads texts such as "8.0.31" or "10.11.6-MariaDB-0+deb12u1".</summary>
        public static ServerVersion Parse(string versionText)
        {
            var number = new string(versionText.TakeWhile(c => char.IsDigit(c) || c == '.').ToArray());
            return new ServerVersion(Version.Parse(number), versionText.IndexOf("mariadb", StringComparison.OrdinalIgnoreCase) >= 0);
        }

        public override string ToString() => Version + (IsMariaDb ? "-mariadb" : "-mysql");
    }
}

namespace Pomelo.EntityFrameworkCore.MySql.Infrastructure
{
    public class MySqlDbContextOptionsBuilder : RelationalDbContextOptionsBuilder<MySqlDbContextOptionsBuilder, MySqlOptionsExtension>
    {
        public MySqlDbContextOptionsBuilder(DbContextOptionsBuilder optionsBuilder) : base(optionsBuilder)
        {
        }

        /// <summary>Sets the server version the generated SQL is meant for.</summary>
        public virtual MySqlDbContextOptionsBuilder ServerVersion(ServerVersion serverVersion)
            => WithOption(e => e.WithServerVersion(serverVersion));
    }

    public class MySqlOptionsExtension : RelationalOptionsExtension
    {
        DbContextOptionsExtensionInfo info;

        public MySqlOptionsExtension()
        {
        }

        protected MySqlOptionsExtension(MySqlOptionsExtension copyFrom) : base(copyFrom)
        {
            ServerVersion = copyFrom.ServerVersion;
        }

        public ServerVersion ServerVersion { get; private set; }

        public MySqlOptionsExtension WithServerVersion(ServerVersion serverVersion)
        {
            var clone = (MySqlOptionsExtension)Clone();
            clone.ServerVersion = serverVersion;
            return clone;
        }

        protected override RelationalOptionsExtension Clone() => new MySqlOptionsExtension(this);

        public override DbContextOptionsExtensionInfo Info => info ??= new ExtensionInfo(this);

        /// <summary>
        /// Registers only this short list of provider services. Pomelo's own ApplyServices also
        /// registers MySQL versions of the migrations SQL generator, database creator, history
        /// repository and query translators, which this stub does not add.
        /// </summary>
        public override void ApplyServices(IServiceCollection services)
        {
            new EntityFrameworkRelationalServicesBuilder(services)
                .TryAdd<LoggingDefinitions, MySqlLoggingDefinitions>()
                .TryAdd<IDatabaseProvider, DatabaseProvider<MySqlOptionsExtension>>()
                .TryAdd<IRelationalTypeMappingSource, MySqlTypeMappingSource>()
                .TryAdd<ISqlGenerationHelper, MySqlSqlGenerationHelper>()
                .TryAdd<IProviderConventionSetBuilder, MySqlConventionSetBuilder>()
                .TryAdd<IUpdateSqlGenerator, MySqlUpdateSqlGenerator>()
                .TryAdd<IModificationCommandBatchFactory, MySqlModificationCommandBatchFactory>()
                .TryAdd<IRelationalConnection, MySqlRelationalConnection>()
                .TryAdd<IRelationalTransactionFactory, MySqlRelationalTransactionFactory>()
                .TryAdd<IQuerySqlGeneratorFactory, MySqlQuerySqlGeneratorFactory>()
                .TryAddCoreServices();
        }

        sealed class ExtensionInfo : RelationalExtensionInfo
        {
            public ExtensionInfo(IDbContextOptionsExtension extension) : base(extension)
            {
            }

            new MySqlOptionsExtension Extension => (MySqlOptionsExtension)base.Extension;

            public override bool IsDatabaseProvider => true;

            public override string LogFragment => "using MySql.Data " + (Extension.ServerVersion?.ToString() ?? "") + " ";

            public override long GetServiceProviderHashCode() => Extension.ServerVersion?.ToString().GetHashCode() ?? 0;

            public override void PopulateDebugInfo(IDictionary<string, string> debugInfo)
                => debugInfo["MySql:ServerVersion"] = Extension.ServerVersion?.ToString() ?? "";
        }
    }

    public class MySqlLoggingDefinitions : RelationalLoggingDefinitions
    {
    }

    /// <summary>
    /// Adds no conventions beyond the relational ones, whereas Pomelo's builder also adds MySQL
    /// value-generation conventions.
    /// </summary>
    public class MySqlConventionSetBuilder : RelationalConventionSetBuilder
    {
        public MySqlConventionSetBuilder(ProviderConventionSetBuilderDependencies dependencies, RelationalConventionSetBuilderDependencies relationalDependencies)
            : base(dependencies, relationalDependencies)
        {
        }
    }
}

namespace Pomelo.EntityFrameworkCore.MySql.Storage
{
    public class MySqlRelationalConnection : RelationalConnection
    {
        public MySqlRelationalConnection(RelationalConnectionDependencies dependencies) : base(dependencies)
        {
        }

        protected override DbConnection CreateDbConnection() => new MySqlConnection(ConnectionString);

        // On Mono, System.Data's DbConnection already has BeginTransactionAsync/CloseAsync/DisposeAsync returning
        // corlib's ValueTask, which is not the ValueTask EF Core 3.1 binds to, so EF's async shims over them fail
        // to initialise. These run the synchronous calls instead; MySql.Data's own async versions are synchronous too.
        public override Task<bool> CloseAsync() => Task.FromResult(Close());

        public override Task<IDbContextTransaction> BeginTransactionAsync(IsolationLevel isolationLevel, CancellationToken cancellationToken = default)
            => Task.FromResult(BeginTransaction(isolationLevel));

        public override ValueTask DisposeAsync()
        {
            Dispose();
            return default;
        }
    }

    public class MySqlRelationalTransactionFactory : IRelationalTransactionFactory
    {
        public MySqlRelationalTransactionFactory(RelationalTransactionFactoryDependencies dependencies) => Dependencies = dependencies;

        protected virtual RelationalTransactionFactoryDependencies Dependencies { get; }

        public virtual RelationalTransaction Create(IRelationalConnection connection, DbTransaction transaction, Guid transactionId,
            IDiagnosticsLogger<DbLoggerCategory.Database.Transaction> logger, bool transactionOwned)
            => new MySqlRelationalTransaction(connection, transaction, transactionId, logger, transactionOwned);
    }

    /// <summary>Commits, rolls back and disposes synchronously, for the same Mono reason as the connection.</summary>
    public class MySqlRelationalTransaction : RelationalTransaction
    {
        public MySqlRelationalTransaction(IRelationalConnection connection, DbTransaction transaction, Guid transactionId,
            IDiagnosticsLogger<DbLoggerCategory.Database.Transaction> logger, bool transactionOwned)
            : base(connection, transaction, transactionId, logger, transactionOwned)
        {
        }

        public override Task CommitAsync(CancellationToken cancellationToken = default)
        {
            Commit();
            return Task.CompletedTask;
        }

        public override Task RollbackAsync(CancellationToken cancellationToken = default)
        {
            Rollback();
            return Task.CompletedTask;
        }

        public override ValueTask DisposeAsync()
        {
            Dispose();
            return default;
        }
    }

    /// <summary>Quotes names with backticks and ends statements with a semicolon.</summary>
    public class MySqlSqlGenerationHelper : RelationalSqlGenerationHelper
    {
        public MySqlSqlGenerationHelper(RelationalSqlGenerationHelperDependencies dependencies) : base(dependencies)
        {
        }

        public override string EscapeIdentifier(string identifier) => identifier.Replace("`", "``");

        public override void EscapeIdentifier(StringBuilder builder, string identifier) => builder.Append(EscapeIdentifier(identifier));

        public override string DelimitIdentifier(string identifier) => "`" + EscapeIdentifier(identifier) + "`";

        public override void DelimitIdentifier(StringBuilder builder, string identifier) => builder.Append(DelimitIdentifier(identifier));

        // MySQL has databases rather than schemas; a schema name, when set, is the database.
        public override string DelimitIdentifier(string name, string schema)
            => (string.IsNullOrEmpty(schema) ? "" : DelimitIdentifier(schema) + ".") + DelimitIdentifier(name);

        public override void DelimitIdentifier(StringBuilder builder, string name, string schema) => builder.Append(DelimitIdentifier(name, schema));
    }
}
