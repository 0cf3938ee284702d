// Stand-in for Devart.Data.SQLite.SQLiteConnection, SQLiteConnectionStringBuilder and SQLiteTransaction:
// they wrap Mono.Data.Sqlite's sealed classes.
using System;
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace Devart.Data.SQLite
{
    public enum LockingMode { Normal, Exclusive }

    public class SQLiteConnectionStringBuilder : DbConnectionStringBuilder
    {
        public SQLiteConnectionStringBuilder() { }
        public SQLiteConnectionStringBuilder(string s) { ConnectionString = s; }
        string Get(string k) => TryGetValue(k, out var v) ? Convert.ToString(v) : null;
        public string DataSource { get => Get("Data Source"); set => this["Data Source"] = value; }
        public bool FailIfMissing { get => Get("FailIfMissing") == "True"; set => this["FailIfMissing"] = value; }
        public bool FullFSync { get => Get("FullFSync") == "True"; set => this["FullFSync"] = value; }
        public LockingMode Locking { get => Get("Locking") == "Exclusive" ? LockingMode.Exclusive : LockingMode.Normal; set => this["Locking"] = value.ToString(); }
    }

    public class SQLiteConnection : DbConnection
    {
        internal readonly SqliteConnection Inner = new SqliteConnection();
        internal SQLiteTransaction CurrentTransaction;
        string connectionString = "";
        public SQLiteConnection() { }
        public SQLiteConnection(string connectionString) { ConnectionString = connectionString; }

        // FullFSync and Locking are Devart keys: they become PRAGMAs once the file is open. A Windows
        // path is handed on with the separators of the machine it runs on.
        public override string ConnectionString
        {
            get => connectionString;
            set
            {
                connectionString = value ?? "";
                var b = new SQLiteConnectionStringBuilder(connectionString);
                b.Remove("FullFSync"); b.Remove("Locking");
                if (b.DataSource != null && Path.DirectorySeparatorChar == '/') b.DataSource = b.DataSource.Replace('\\', '/');
                Inner.ConnectionString = b.ConnectionString;
            }
        }
        // Seconds a statement waits for a locked database before it fails.
        public new int ConnectionTimeout { get; set; } = 15;
        public override string Database => Inner.Database;
        public override string DataSource => Inner.DataSource;
        public override string ServerVersion => Inner.ServerVersion;
        public override ConnectionState State => Inner.State;
        public override void ChangeDatabase(string databaseName) => Inner.ChangeDatabase(databaseName);
        public override void Close() { CurrentTransaction = null; Inner.Close(); }

        public override void Open()
        {
            Inner.Open();
            var b = new SQLiteConnectionStringBuilder(connectionString);
            using (var c = Inner.CreateCommand())
            {
                c.CommandText = $"PRAGMA fullfsync = {(b.FullFSync ? 1 : 0)}; PRAGMA locking_mode = {b.Locking.ToString().ToUpperInvariant()}";
                c.ExecuteNonQuery();
            }
        }

        public new SQLiteTransaction BeginTransaction() => (SQLiteTransaction)BeginDbTransaction(IsolationLevel.Unspecified);
        protected override DbTransaction BeginDbTransaction(IsolationLevel level)
            => CurrentTransaction = new SQLiteTransaction(this, level == IsolationLevel.Unspecified ? Inner.BeginTransaction() : Inner.BeginTransaction(level));
        // Devart commits or rolls back the transaction begun last on this connection.
        public void Commit() { var t = CurrentTransaction; CurrentTransaction = null; t?.Inner.Commit(); }
        public void Rollback() { var t = CurrentTransaction; CurrentTransaction = null; t?.Inner.Rollback(); }

        public new SQLiteCommand CreateCommand() => new SQLiteCommand { Connection = this };
        protected override DbCommand CreateDbCommand() => CreateCommand();
        public static void ClearAllPools() => SqliteConnection.ClearAllPools();

        public override DataTable GetSchema() => Inner.GetSchema();
        public override DataTable GetSchema(string collectionName) => Inner.GetSchema(collectionName);

        // "Columns" with {database, table} lists the table's columns, one row each, the column name in Name.
        public override DataTable GetSchema(string collectionName, string[] restrictionValues)
        {
            if (!string.Equals(collectionName, "Columns", StringComparison.OrdinalIgnoreCase) || restrictionValues == null || restrictionValues.Length < 2)
                return Inner.GetSchema(collectionName, restrictionValues);
            var t = new DataTable("Columns");
            using (var c = Inner.CreateCommand())
            {
                c.CommandText = $"PRAGMA \"{(restrictionValues[0] ?? "main").Replace("\"", "\"\"")}\".table_info(\"{restrictionValues[1].Replace("\"", "\"\"")}\")";
                using (var r = c.ExecuteReader()) t.Load(r);
            }
            t.Columns["name"].ColumnName = "Name";
            t.Columns["type"].ColumnName = "Type";
            return t;
        }

        protected override void Dispose(bool disposing) { if (disposing) Inner.Dispose(); base.Dispose(disposing); }
    }

    public class SQLiteTransaction : DbTransaction
    {
        internal readonly SqliteTransaction Inner;
        readonly SQLiteConnection connection;
        internal SQLiteTransaction(SQLiteConnection c, SqliteTransaction t) { connection = c; Inner = t; }
        public new SQLiteConnection Connection => connection;
        protected override DbConnection DbConnection => connection;
        public override IsolationLevel IsolationLevel => Inner.IsolationLevel;
        public override void Commit() { if (connection.CurrentTransaction == this) connection.CurrentTransaction = null; Inner.Commit(); }
        public override void Rollback() { if (connection.CurrentTransaction == this) connection.CurrentTransaction = null; Inner.Rollback(); }
    }
}
