// Stand-in for System.Data.OleDb.OleDbCommand: runs the command through SqlClient, '?' markers becoming @p1, @p2, ...
using System.ComponentModel;
using System.Data.Common;
using System.Data.SqlClient;
using System.Text;

namespace System.Data.OleDb
{
    public sealed class OleDbCommand : DbCommand, ICloneable
    {
        private string _commandText = "";
        private int _commandTimeout = 30;
        private CommandType _commandType = CommandType.Text;
        private OleDbConnection _connection;
        private OleDbTransaction _transaction;
        private readonly OleDbParameterCollection _parameters = new OleDbParameterCollection();

        public OleDbCommand() { }
        public OleDbCommand(string cmdText) { CommandText = cmdText; }
        public OleDbCommand(string cmdText, OleDbConnection connection) { CommandText = cmdText; _connection = connection; }
        public OleDbCommand(string cmdText, OleDbConnection connection, OleDbTransaction transaction) { CommandText = cmdText; _connection = connection; _transaction = transaction; }

        public override string CommandText { get { return _commandText; } set { _commandText = value ?? ""; } }
        public override int CommandTimeout { get { return _commandTimeout; } set { _commandTimeout = value; } }
        public override CommandType CommandType { get { return _commandType; } set { _commandType = value; } }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; } = UpdateRowSource.Both;

        public new OleDbConnection Connection { get { return _connection; } set { _connection = value; } }
        protected override DbConnection DbConnection { get { return _connection; } set { _connection = (OleDbConnection)value; } }

        public new OleDbTransaction Transaction { get { return _transaction; } set { _transaction = value; } }
        protected override DbTransaction DbTransaction { get { return _transaction; } set { _transaction = (OleDbTransaction)value; } }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new OleDbParameterCollection Parameters => _parameters;
        protected override DbParameterCollection DbParameterCollection => _parameters;

        public new OleDbParameter CreateParameter() { return new OleDbParameter(); }
        protected override DbParameter CreateDbParameter() { return CreateParameter(); }

        public override void Cancel() { }
        public override void Prepare() { }
        public void ResetCommandTimeout() { _commandTimeout = 30; }
        public object Clone()
        {
            var c = new OleDbCommand(_commandText, _connection, _transaction) { CommandTimeout = _commandTimeout, CommandType = _commandType };
            foreach (OleDbParameter p in _parameters) c.Parameters.Add((OleDbParameter)p.Clone());
            return c;
        }

        // Replaces each '?' outside string literals, quoted names and comments with @p1, @p2, ... in order.
        internal static string ConvertMarkers(string sql, out int count)
        {
            count = 0;
            var sb = new StringBuilder(sql.Length + 16);
            int i = 0;
            while (i < sql.Length)
            {
                char c = sql[i];
                char close = c == '\'' ? '\'' : c == '"' ? '"' : c == '[' ? ']' : '\0';
                if (close != '\0')
                {
                    int j = i + 1;
                    while (j < sql.Length)
                    {
                        if (sql[j] == close) { if (j + 1 < sql.Length && sql[j + 1] == close) { j += 2; continue; } break; }
                        j++;
                    }
                    j = Math.Min(j + 1, sql.Length);
                    sb.Append(sql, i, j - i); i = j;
                }
                else if (c == '-' && i + 1 < sql.Length && sql[i + 1] == '-')
                {
                    int j = sql.IndexOf('\n', i); if (j < 0) j = sql.Length;
                    sb.Append(sql, i, j - i); i = j;
                }
                else if (c == '/' && i + 1 < sql.Length && sql[i + 1] == '*')
                {
                    int j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal); j = j < 0 ? sql.Length : j + 2;
                    sb.Append(sql, i, j - i); i = j;
                }
                else if (c == '?') { count++; sb.Append("@p").Append(count); i++; }
                else { sb.Append(c); i++; }
            }
            return sb.ToString();
        }

        private SqlCommand BuildSqlCommand()
        {
            if (_connection == null) throw new InvalidOperationException("Connection プロパティが初期化されていません。");
            int markers = 0;
            string text = _commandType == CommandType.Text ? ConvertMarkers(_commandText, out markers) : _commandText;
            var cmd = new SqlCommand(text, _connection.Inner)
            {
                CommandTimeout = _commandTimeout,
                CommandType = _commandType,
                Transaction = _transaction?.Inner
            };
            int n = 0;
            foreach (OleDbParameter p in _parameters)
            {
                n++;
                cmd.Parameters.Add(p.ToSqlParameter(markers > 0 ? "@p" + n : null));
            }
            return cmd;
        }

        private void CopyBack(SqlCommand cmd)
        {
            for (int i = 0; i < _parameters.Count; i++)
                if (_parameters[i].Direction != ParameterDirection.Input) _parameters[i].Value = cmd.Parameters[i].Value;
        }

        public override int ExecuteNonQuery()
        {
            var cmd = BuildSqlCommand();
            try { int n = cmd.ExecuteNonQuery(); CopyBack(cmd); return n; }
            catch (SqlException e) { throw new OleDbException(e); }
        }

        public override object ExecuteScalar()
        {
            var cmd = BuildSqlCommand();
            try { object o = cmd.ExecuteScalar(); CopyBack(cmd); return o; }
            catch (SqlException e) { throw new OleDbException(e); }
        }

        public new OleDbDataReader ExecuteReader() { return ExecuteReader(CommandBehavior.Default); }
        public new OleDbDataReader ExecuteReader(CommandBehavior behavior)
        {
            var cmd = BuildSqlCommand();
            try { return new OleDbDataReader(cmd.ExecuteReader(behavior)); }
            catch (SqlException e) { throw new OleDbException(e); }
        }
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) { return ExecuteReader(behavior); }
    }
}
