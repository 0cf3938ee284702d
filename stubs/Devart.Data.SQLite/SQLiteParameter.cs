// Stand-in for Devart.Data.SQLite.SQLiteParameter, SQLiteType and SQLiteParameterCollection: plain
// parameter holders that SQLiteCommand hands on to Mono.Data.Sqlite when it runs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace Devart.Data.SQLite
{
    public enum SQLiteType { Integer, Real, Text, Blob, Null }

    public class SQLiteParameter : DbParameter
    {
        public SQLiteParameter() { }
        public SQLiteParameter(string name, object value) { ParameterName = name; Value = value; }
        internal DbType? dbType;
        public override DbType DbType { get => dbType ?? DbType.String; set => dbType = value; }
        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public override bool IsNullable { get; set; }
        public override string ParameterName { get; set; } = "";
        public override int Size { get; set; }
        public override string SourceColumn { get; set; } = "";
        public override bool SourceColumnNullMapping { get; set; }
        public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;
        public override object Value { get; set; }
        public override void ResetDbType() => dbType = null;
        // Setting the SQLite storage class sets the matching DbType.
        public SQLiteType SQLiteType
        {
            get => DbType == DbType.Int64 ? SQLiteType.Integer : DbType == DbType.Double ? SQLiteType.Real : DbType == DbType.Binary ? SQLiteType.Blob : DbType == DbType.Object ? SQLiteType.Null : SQLiteType.Text;
            set => DbType = value == SQLiteType.Integer ? DbType.Int64 : value == SQLiteType.Real ? DbType.Double : value == SQLiteType.Blob ? DbType.Binary : value == SQLiteType.Null ? DbType.Object : DbType.String;
        }
    }

    public class SQLiteParameterCollection : DbParameterCollection
    {
        readonly List<SQLiteParameter> list = new List<SQLiteParameter>();
        public SQLiteParameter Add(SQLiteParameter p) { list.Add(p); return p; }
        public SQLiteParameter AddWithValue(string name, object value) => Add(new SQLiteParameter(name, value));
        public new SQLiteParameter this[int i] { get => list[i]; set => list[i] = value; }
        public new SQLiteParameter this[string name] { get => list[IndexOf(name)]; set => list[IndexOf(name)] = value; }
        public override int Count => list.Count;
        public override object SyncRoot => list;
        public override int Add(object value) { list.Add((SQLiteParameter)value); return list.Count - 1; }
        public override void AddRange(Array values) { foreach (var v in values) Add(v); }
        public override void Clear() => list.Clear();
        public override bool Contains(object value) => list.Contains(value as SQLiteParameter);
        public override bool Contains(string value) => IndexOf(value) >= 0;
        public override void CopyTo(Array array, int index) => ((ICollection)list).CopyTo(array, index);
        public override IEnumerator GetEnumerator() => list.GetEnumerator();
        protected override DbParameter GetParameter(int index) => list[index];
        protected override DbParameter GetParameter(string name) => this[name];
        public override int IndexOf(object value) => list.IndexOf(value as SQLiteParameter);
        public override int IndexOf(string name) => list.FindIndex(p => string.Equals(p.ParameterName.TrimStart('@', ':', '$'), name.TrimStart('@', ':', '$'), StringComparison.OrdinalIgnoreCase));
        public override void Insert(int index, object value) => list.Insert(index, (SQLiteParameter)value);
        public override void Remove(object value) => list.Remove((SQLiteParameter)value);
        public override void RemoveAt(int index) => list.RemoveAt(index);
        public override void RemoveAt(string name) => list.RemoveAt(IndexOf(name));
        protected override void SetParameter(int index, DbParameter value) => list[index] = (SQLiteParameter)value;
        protected override void SetParameter(string name, DbParameter value) => list[IndexOf(name)] = (SQLiteParameter)value;
    }
}
