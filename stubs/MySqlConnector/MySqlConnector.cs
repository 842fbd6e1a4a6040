// Stand-in for MySqlConnector 0.6x (not served here), the ADO.NET driver that
// Pomelo.EntityFrameworkCore.MySql 3.1 is built against: only the members Pomelo and EF Core call,
// each handing the work on to Oracle's MySql.Data (a served package).
extern alias MySqlData;
using System;
using System.Data;
using System.Data.Common;
using System.Threading;
using System.Threading.Tasks;
using Inner = MySqlData::MySql.Data.MySqlClient;

namespace MySql.Data.MySqlClient
{
    /// <summary>
    /// Wraps MySql.Data's connection, transaction and command in MySqlConnector-named types.
    /// Setting a connection string copies each key that the inner builder accepts into the wrapped
    /// connection. Assigning a connection or transaction to a command casts it to these wrapper
    /// types and passes on the inner object, so other types throw. Parameters, parameter
    /// collections and readers come straight from MySql.Data.
    /// </summary>
    public enum MySqlGuidFormat { Default, None, Char36, Char32, Binary16, TimeSwapBinary16, LittleEndianBinary16 }

    /// <summary>
    /// Holds only None here, while MySqlConnector's enum lists the server error codes.
    /// </summary>
    public enum MySqlErrorCode { None = 0 }

    public sealed class MySqlException : DbException
    {
        /// <summary>
        /// Never assigned in this stub, so it is always 0, whereas MySqlConnector sets it to the
        /// server's error number.
        /// </summary>
        public int Number { get; }
    }

    /// <summary>The connection string with MySqlConnector's keys; keys MySql.Data lacks are dropped on connecting.</summary>
    public sealed class MySqlConnectionStringBuilder : DbConnectionStringBuilder
    {
        public MySqlConnectionStringBuilder() { }
        public MySqlConnectionStringBuilder(string connectionString) { ConnectionString = connectionString; }

        private bool Flag(string key, bool standard) => TryGetValue(key, out var value) ? Convert.ToBoolean(value) : standard;

        public bool AllowUserVariables { get => Flag("AllowUserVariables", false); set => this["AllowUserVariables"] = value; }
        public bool OldGuids { get => Flag("OldGuids", false); set => this["OldGuids"] = value; }
        public bool TreatTinyAsBoolean { get => Flag("TreatTinyAsBoolean", true); set => this["TreatTinyAsBoolean"] = value; }
        public bool UseAffectedRows { get => Flag("UseAffectedRows", false); set => this["UseAffectedRows"] = value; }
        public bool NoBackslashEscapes { get => Flag("NoBackslashEscapes", false); set => this["NoBackslashEscapes"] = value; }
        public bool Pooling { get => Flag("Pooling", true); set => this["Pooling"] = value; }
        public string Database { get => TryGetValue("Database", out var value) ? (string)value : ""; set => this["Database"] = value; }
        public uint DefaultCommandTimeout { get => TryGetValue("DefaultCommandTimeout", out var value) ? Convert.ToUInt32(value) : 30; set => this["DefaultCommandTimeout"] = value; }
        public MySqlGuidFormat GuidFormat
        {
            get => TryGetValue("GuidFormat", out var value) ? (MySqlGuidFormat)Enum.Parse(typeof(MySqlGuidFormat), value.ToString(), true) : MySqlGuidFormat.Default;
            set => this["GuidFormat"] = value;
        }
    }

    public sealed class MySqlConnection : DbConnection
    {
        internal readonly Inner.MySqlConnection inner = new Inner.MySqlConnection();
        private string connectionString;

        public MySqlConnection() { }
        public MySqlConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get => connectionString;
            set
            {
                connectionString = value;
                var from = new DbConnectionStringBuilder { ConnectionString = value };
                var to = new Inner.MySqlConnectionStringBuilder();
                foreach (string key in from.Keys)
                {
                    try { to[key] = from[key]; }
                    catch (ArgumentException) { } // a MySqlConnector key MySql.Data does not know
                }
                inner.ConnectionString = to.ConnectionString;
            }
        }

        public override string Database => inner.Database;
        public override string DataSource => inner.DataSource;
        public override string ServerVersion => inner.ServerVersion;
        public override ConnectionState State => inner.State;
        public override void ChangeDatabase(string databaseName) => inner.ChangeDatabase(databaseName);
        public override void Open() => inner.Open();
        public override void Close() => inner.Close();
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) =>
            new MySqlTransaction(this, isolationLevel == IsolationLevel.Unspecified ? inner.BeginTransaction() : inner.BeginTransaction(isolationLevel));
        protected override DbCommand CreateDbCommand() => new MySqlCommand { Connection = this };
        public MySqlConnection CloneWith(string connectionString) => new MySqlConnection(connectionString);
        public static void ClearPool(MySqlConnection connection) => Inner.MySqlConnection.ClearPool(connection.inner);
        public static void ClearAllPools() => Inner.MySqlConnection.ClearAllPools();

        protected override void Dispose(bool disposing)
        {
            if (disposing) inner.Dispose();
            base.Dispose(disposing);
        }
    }

    public sealed class MySqlTransaction : DbTransaction
    {
        internal readonly Inner.MySqlTransaction inner;
        private readonly MySqlConnection connection;

        internal MySqlTransaction(MySqlConnection connection, Inner.MySqlTransaction inner)
        {
            this.connection = connection;
            this.inner = inner;
        }

        protected override DbConnection DbConnection => connection;
        public override IsolationLevel IsolationLevel => inner.IsolationLevel;
        public override void Commit() => inner.Commit();
        public override void Rollback() => inner.Rollback();

        /// <summary>
        /// Commits synchronously and ignores the token, unlike MySqlConnector, which does this as
        /// asynchronous I/O with the token; RollbackAsync below does the same.
        /// </summary>
        public Task CommitAsync(CancellationToken cancellationToken = default)
        {
            Commit();
            return Task.CompletedTask;
        }

        public Task RollbackAsync(CancellationToken cancellationToken = default)
        {
            Rollback();
            return Task.CompletedTask;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) inner.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>A command on the wrapped connection; its parameters are MySql.Data's.</summary>
    public sealed class MySqlCommand : DbCommand
    {
        private readonly Inner.MySqlCommand inner = new Inner.MySqlCommand();
        private MySqlConnection connection;
        private MySqlTransaction transaction;

        public override string CommandText { get => inner.CommandText; set => inner.CommandText = value; }
        public override int CommandTimeout { get => inner.CommandTimeout; set => inner.CommandTimeout = value; }
        public override CommandType CommandType { get => inner.CommandType; set => inner.CommandType = value; }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get => inner.UpdatedRowSource; set => inner.UpdatedRowSource = value; }

        protected override DbConnection DbConnection
        {
            get => connection;
            set
            {
                connection = (MySqlConnection)value;
                inner.Connection = connection?.inner;
            }
        }

        protected override DbTransaction DbTransaction
        {
            get => transaction;
            set
            {
                transaction = (MySqlTransaction)value;
                inner.Transaction = transaction?.inner;
            }
        }

        protected override DbParameterCollection DbParameterCollection => inner.Parameters;
        protected override DbParameter CreateDbParameter() => inner.CreateParameter();
        public override void Cancel() => inner.Cancel();
        public override void Prepare() => inner.Prepare();
        public override int ExecuteNonQuery() => inner.ExecuteNonQuery();
        public override object ExecuteScalar() => inner.ExecuteScalar();
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => inner.ExecuteReader(behavior);

        protected override void Dispose(bool disposing)
        {
            if (disposing) inner.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>A parameter given by name and value (Pomelo builds one only for its NoBackslashEscapes option).</summary>
    public sealed class MySqlParameter : DbParameter
    {
        public MySqlParameter() { }
        public MySqlParameter(string name, object value)
        {
            ParameterName = name;
            Value = value;
        }

        public override DbType DbType { get; set; }
        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public override bool IsNullable { get; set; }
        public override string ParameterName { get; set; }
        public override int Size { get; set; }
        public override string SourceColumn { get; set; }
        public override bool SourceColumnNullMapping { get; set; }
        public override object Value { get; set; }
        public override void ResetDbType() => DbType = DbType.String;
    }
}
