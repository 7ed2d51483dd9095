// Stands in for Pomelo.EntityFrameworkCore.MySql 3.2: the type mappings, INSERT/UPDATE generation, command
// batching and LIMIT/OFFSET of a small EF Core 3.1 relational provider for MySQL/MariaDB over MySql.Data.
using System;
using System.Data;
using System.Globalization;
using System.Text;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Query;
using Microsoft.EntityFrameworkCore.Query.SqlExpressions;
using Microsoft.EntityFrameworkCore.Storage;
using Microsoft.EntityFrameworkCore.Update;
using Pomelo.EntityFrameworkCore.MySql.Infrastructure;

namespace Pomelo.EntityFrameworkCore.MySql.Storage
{
    /// <summary>Maps CLR types to MySQL column types; a column type named in the model is kept as it is.</summary>
    public class MySqlTypeMappingSource : RelationalTypeMappingSource
    {
        public MySqlTypeMappingSource(TypeMappingSourceDependencies dependencies, RelationalTypeMappingSourceDependencies relationalDependencies)
            : base(dependencies, relationalDependencies)
        {
        }

        protected override RelationalTypeMapping FindMapping(in RelationalTypeMappingInfo mappingInfo)
        {
            var clrType = mappingInfo.ClrType;
            var storeType = mappingInfo.StoreTypeName;
            var baseName = (mappingInfo.StoreTypeNameBase ?? storeType)?.Split(' ', '(')[0].ToLowerInvariant();
            if (clrType == null && baseName != null)
            {
                clrType = ClrTypeFor(baseName, storeType);
            }
            if (clrType == typeof(string))
            {
                var size = mappingInfo.Size ?? (mappingInfo.IsKeyOrIndex ? 255 : (int?)null);
                storeType ??= mappingInfo.IsFixedLength == true ? $"char({size ?? 255})" : size == null ? "longtext" : $"varchar({size})";
                return new MySqlStringTypeMapping(storeType, size, mappingInfo.IsFixedLength == true);
            }
            if (clrType == typeof(int)) return new IntTypeMapping(storeType ?? "int");
            if (clrType == typeof(long)) return new LongTypeMapping(storeType ?? "bigint");
            if (clrType == typeof(short)) return new ShortTypeMapping(storeType ?? "smallint");
            if (clrType == typeof(sbyte)) return new SByteTypeMapping(storeType ?? "tinyint");
            if (clrType == typeof(byte)) return new ByteTypeMapping(storeType ?? "tinyint unsigned");
            if (clrType == typeof(bool)) return new BoolTypeMapping(storeType ?? "tinyint(1)");
            // DateTime defaults to plain datetime, which keeps whole seconds only, while Pomelo
            // defaults to datetime(6) on servers that store fractional seconds.
            if (clrType == typeof(DateTime)) return new MySqlDateTimeTypeMapping(storeType ?? "datetime");
            if (clrType == typeof(TimeSpan)) return new TimeSpanTypeMapping(storeType ?? "time");
            if (clrType == typeof(decimal)) return new DecimalTypeMapping(storeType ?? "decimal(65,30)");
            if (clrType == typeof(double)) return new DoubleTypeMapping(storeType ?? "double");
            if (clrType == typeof(float)) return new FloatTypeMapping(storeType ?? "float");
            if (clrType == typeof(byte[])) return new ByteArrayTypeMapping(storeType ?? "longblob");
            // Guid, DateTimeOffset, ulong and any other CLR type not listed above get no mapping
            // in this stub, unlike Pomelo, which maps them (Guid to char(36) by default).
            return null;
        }

        static Type ClrTypeFor(string baseName, string storeType)
        {
            switch (baseName)
            {
                case "int": case "integer": case "mediumint": return typeof(int);
                case "bigint": return typeof(long);
                case "smallint": return typeof(short);
                case "tinyint": return storeType.StartsWith("tinyint(1)", StringComparison.OrdinalIgnoreCase) ? typeof(bool) : typeof(sbyte);
                case "bit": return typeof(bool);
                case "datetime": case "timestamp": case "date": return typeof(DateTime);
                case "time": return typeof(TimeSpan);
                case "decimal": case "numeric": return typeof(decimal);
                case "double": case "real": return typeof(double);
                case "float": return typeof(float);
                case "char": case "varchar": case "tinytext": case "text": case "mediumtext": case "longtext": case "enum": return typeof(string);
                case "binary": case "varbinary": case "tinyblob": case "blob": case "mediumblob": case "longblob": return typeof(byte[]);
                default: return null;
            }
        }
    }

    /// <summary>String literals escape the backslash too, as MySQL reads it as an escape character.</summary>
    public class MySqlStringTypeMapping : StringTypeMapping
    {
        public MySqlStringTypeMapping(string storeType, int? size, bool fixedLength)
            : base(new RelationalTypeMappingParameters(new CoreTypeMappingParameters(typeof(string)), storeType, StoreTypePostfix.None, System.Data.DbType.String, true, size, fixedLength))
        {
        }

        protected MySqlStringTypeMapping(RelationalTypeMappingParameters parameters) : base(parameters)
        {
        }

        protected override RelationalTypeMapping Clone(RelationalTypeMappingParameters parameters) => new MySqlStringTypeMapping(parameters);

        protected override string GenerateNonNullSqlLiteral(object value)
            => "'" + ((string)value).Replace("\\", "\\\\").Replace("'", "''") + "'";
    }

    /// <summary>Date literals with at most six fraction digits, the most MySQL takes.</summary>
    public class MySqlDateTimeTypeMapping : DateTimeTypeMapping
    {
        public MySqlDateTimeTypeMapping(string storeType) : base(storeType, System.Data.DbType.DateTime)
        {
        }

        protected MySqlDateTimeTypeMapping(RelationalTypeMappingParameters parameters) : base(parameters)
        {
        }

        protected override RelationalTypeMapping Clone(RelationalTypeMappingParameters parameters) => new MySqlDateTimeTypeMapping(parameters);

        protected override string SqlLiteralFormatString => "'{0:yyyy-MM-dd HH:mm:ss.ffffff}'";
    }
}

namespace Pomelo.EntityFrameworkCore.MySql.Update
{
    /// <summary>Reads generated keys back with LAST_INSERT_ID() and affected rows with ROW_COUNT().</summary>
    public class MySqlUpdateSqlGenerator : UpdateSqlGenerator
    {
        public MySqlUpdateSqlGenerator(UpdateSqlGeneratorDependencies dependencies) : base(dependencies)
        {
        }

        protected override void AppendIdentityWhereCondition(StringBuilder commandStringBuilder, ColumnModification columnModification)
        {
            SqlGenerationHelper.DelimitIdentifier(commandStringBuilder, columnModification.ColumnName);
            commandStringBuilder.Append(" = LAST_INSERT_ID()");
        }

        protected override void AppendRowsAffectedWhereCondition(StringBuilder commandStringBuilder, int expectedRowsAffected)
            => commandStringBuilder.Append("ROW_COUNT() = ").Append(expectedRowsAffected.ToString(CultureInfo.InvariantCulture));

        protected override ResultSetMapping AppendSelectAffectedCountCommand(StringBuilder commandStringBuilder, string name, string schema, int commandPosition)
        {
            commandStringBuilder.Append("SELECT ROW_COUNT()").Append(SqlGenerationHelper.StatementTerminator).AppendLine().AppendLine();
            return ResultSetMapping.LastInResultSet;
        }
    }

    /// <summary>Sends up to MaxBatchSize (default 100) statements in one command.</summary>
    public class MySqlModificationCommandBatchFactory : IModificationCommandBatchFactory
    {
        readonly ModificationCommandBatchFactoryDependencies dependencies;
        readonly int maxBatchSize;

        public MySqlModificationCommandBatchFactory(ModificationCommandBatchFactoryDependencies dependencies, IDbContextOptions options)
        {
            this.dependencies = dependencies;
            maxBatchSize = options.FindExtension<MySqlOptionsExtension>()?.MaxBatchSize ?? 100;
        }

        public ModificationCommandBatch Create() => new MySqlModificationCommandBatch(dependencies, maxBatchSize);
    }

    public class MySqlModificationCommandBatch : AffectedCountModificationCommandBatch
    {
        readonly int maxBatchSize;

        public MySqlModificationCommandBatch(ModificationCommandBatchFactoryDependencies dependencies, int maxBatchSize) : base(dependencies)
        {
            this.maxBatchSize = maxBatchSize;
        }

        protected override bool CanAddCommand(ModificationCommand modificationCommand) => ModificationCommands.Count < maxBatchSize;

        protected override bool IsCommandTextValid() => true;
    }
}

namespace Pomelo.EntityFrameworkCore.MySql.Query
{
    public class MySqlQuerySqlGeneratorFactory : IQuerySqlGeneratorFactory
    {
        readonly QuerySqlGeneratorDependencies dependencies;

        public MySqlQuerySqlGeneratorFactory(QuerySqlGeneratorDependencies dependencies) => this.dependencies = dependencies;

        public QuerySqlGenerator Create() => new MySqlQuerySqlGenerator(dependencies);
    }

    /// <summary>Writes Take/Skip as LIMIT/OFFSET.</summary>
    public class MySqlQuerySqlGenerator : QuerySqlGenerator
    {
        public MySqlQuerySqlGenerator(QuerySqlGeneratorDependencies dependencies) : base(dependencies)
        {
        }

        protected override void GenerateLimitOffset(SelectExpression selectExpression)
        {
            if (selectExpression.Limit != null)
            {
                Sql.AppendLine().Append("LIMIT ");
                Visit(selectExpression.Limit);
            }
            if (selectExpression.Offset != null)
            {
                if (selectExpression.Limit == null)
                {
                    // MySQL takes OFFSET only after a LIMIT; this is its largest row count.
                    Sql.AppendLine().Append("LIMIT 18446744073709551615");
                }
                Sql.Append(" OFFSET ");
                Visit(selectExpression.Offset);
            }
        }
    }
}
