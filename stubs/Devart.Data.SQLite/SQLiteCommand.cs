// Stand-in for Devart.Data.SQLite.SQLiteCommand, SQLiteDataReader and SQLiteDataAdapter: each statement runs
// on a Mono.Data.Sqlite command made at execution time from this command's text and parameters.
using System;
using System.Collections;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace Devart.Data.SQLite
{
    public class SQLiteCommand : DbCommand
    {
        int? timeout;
        public SQLiteCommand() { }
        public SQLiteCommand(string commandText) { CommandText = commandText; }
        public SQLiteCommand(string commandText, SQLiteConnection connection) { CommandText = commandText; Connection = connection; }
        public override string CommandText { get; set; } = "";
        public override int CommandTimeout { get => timeout ?? Connection?.ConnectionTimeout ?? 30; set => timeout = value; }
        public override CommandType CommandType { get; set; } = CommandType.Text;
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; } = UpdateRowSource.None;
        public new SQLiteConnection Connection { get; set; }
        protected override DbConnection DbConnection { get => Connection; set => Connection = (SQLiteConnection)value; }
        public new SQLiteParameterCollection Parameters { get; } = new SQLiteParameterCollection();
        protected override DbParameterCollection DbParameterCollection => Parameters;
        public new SQLiteTransaction Transaction { get; set; }
        protected override DbTransaction DbTransaction { get => Transaction; set => Transaction = (SQLiteTransaction)value; }
        public override void Cancel() { }
        public override void Prepare() { }
        protected override DbParameter CreateDbParameter() => new SQLiteParameter();

        // SQLite's transactions belong to the connection, so the statement runs in the one open there.
        SqliteCommand Build()
        {
            if (Connection == null) throw new InvalidOperationException("Connection property has not been initialized.");
            var c = new SqliteCommand(CommandText, Connection.Inner) { CommandType = CommandType, CommandTimeout = CommandTimeout };
            if (Connection.CurrentTransaction != null) c.Transaction = Connection.CurrentTransaction.Inner;
            foreach (SQLiteParameter p in Parameters)
                {
                var q = p.dbType.HasValue ? new SqliteParameter(p.ParameterName, p.DbType) { Value = p.Value ?? DBNull.Value } : new SqliteParameter(p.ParameterName, p.Value ?? DBNull.Value);
                q.Direction = p.Direction;
                c.Parameters.Add(q);
            }
            return c;
        }

        public override int ExecuteNonQuery() { using (var c = Build()) return c.ExecuteNonQuery(); }
        public override object ExecuteScalar() { using (var c = Build()) return c.ExecuteScalar(); }
        public new SQLiteDataReader ExecuteReader() => ExecuteReader(CommandBehavior.Default);
        public new SQLiteDataReader ExecuteReader(CommandBehavior behavior) => new SQLiteDataReader(Build().ExecuteReader(behavior));
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => ExecuteReader(behavior);
    }

    public class SQLiteDataReader : DbDataReader
    {
        readonly SqliteDataReader r;
        internal SQLiteDataReader(SqliteDataReader reader) { r = reader; }
        public override object this[int i] => r[i];
        public override object this[string name] => r[name];
        public override int Depth => r.Depth;
        public override int FieldCount => r.FieldCount;
        public override bool HasRows => r.HasRows;
        public override bool IsClosed => r.IsClosed;
        public override int RecordsAffected => r.RecordsAffected;
        public override void Close() => r.Close();
        public override bool GetBoolean(int i) => r.GetBoolean(i);
        public override byte GetByte(int i) => r.GetByte(i);
        public override long GetBytes(int i, long o, byte[] b, int bo, int n) => r.GetBytes(i, o, b, bo, n);
        public override char GetChar(int i) => r.GetChar(i);
        public override long GetChars(int i, long o, char[] b, int bo, int n) => r.GetChars(i, o, b, bo, n);
        public override string GetDataTypeName(int i) => r.GetDataTypeName(i);
        public override DateTime GetDateTime(int i) => r.GetDateTime(i);
        public override decimal GetDecimal(int i) => r.GetDecimal(i);
        public override double GetDouble(int i) => r.GetDouble(i);
        public override IEnumerator GetEnumerator() => new DbEnumerator(this);
        public override Type GetFieldType(int i) => r.GetFieldType(i);
        public override float GetFloat(int i) => r.GetFloat(i);
        public override Guid GetGuid(int i) => r.GetGuid(i);
        public override short GetInt16(int i) => r.GetInt16(i);
        public override int GetInt32(int i) => r.GetInt32(i);
        public override long GetInt64(int i) => r.GetInt64(i);
        public override string GetName(int i) => r.GetName(i);
        public override int GetOrdinal(string name) => r.GetOrdinal(name);
        public override DataTable GetSchemaTable() => r.GetSchemaTable();
        public override string GetString(int i) => r.GetString(i);
        public override object GetValue(int i) => r.GetValue(i);
        public override int GetValues(object[] values) => r.GetValues(values);
        public override bool IsDBNull(int i) => r.IsDBNull(i);
        public override bool NextResult() => r.NextResult();
        public override bool Read() => r.Read();
    }

    public class SQLiteDataAdapter : DbDataAdapter
    {
        public SQLiteDataAdapter() { }
        public new SQLiteCommand SelectCommand { get => (SQLiteCommand)base.SelectCommand; set => base.SelectCommand = value; }
        public new SQLiteCommand InsertCommand { get => (SQLiteCommand)base.InsertCommand; set => base.InsertCommand = value; }
        public new SQLiteCommand UpdateCommand { get => (SQLiteCommand)base.UpdateCommand; set => base.UpdateCommand = value; }
        public new SQLiteCommand DeleteCommand { get => (SQLiteCommand)base.DeleteCommand; set => base.DeleteCommand = value; }
    }
}
