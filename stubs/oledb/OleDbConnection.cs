// Stand-in for System.Data.OleDb.OleDbConnection: an OLE DB (SQLOLEDB) connection handed on to SqlClient.
using System.Data.Common;
using System.Data.SqlClient;

namespace System.Data.OleDb
{
    public sealed class OleDbConnection : DbConnection, ICloneable
    {
        private string _connectionString = "";
        internal SqlConnection Inner = new SqlConnection();

        public OleDbConnection() { }
        public OleDbConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get { return _connectionString; }
            set { _connectionString = value ?? ""; Inner.ConnectionString = ToSqlClient(_connectionString); }
        }

        // Provider is dropped; the OLE DB key names become SqlClient's.
        internal static string ToSqlClient(string oledb)
        {
            var src = new DbConnectionStringBuilder { ConnectionString = oledb };
            var dst = new SqlConnectionStringBuilder();
            foreach (string key in src.Keys)
            {
                string v = Convert.ToString(src[key]);
                switch (key.ToLowerInvariant())
                {
                    case "provider": break;
                    case "data source": case "server": case "address": dst.DataSource = v; break;
                    case "initial catalog": case "database": dst.InitialCatalog = v; break;
                    case "user id": case "uid": dst.UserID = v; break;
                    case "password": case "pwd": dst.Password = v; break;
                    case "integrated security": case "trusted_connection":
                        dst.IntegratedSecurity = v.Equals("sspi", StringComparison.OrdinalIgnoreCase) || v.Equals("true", StringComparison.OrdinalIgnoreCase) || v.Equals("yes", StringComparison.OrdinalIgnoreCase); break;
                    case "connect timeout": case "connection timeout": dst.ConnectTimeout = int.Parse(v); break;
                    default:
                        try { dst[key] = v; } catch (ArgumentException) { }
                        break;
                }
            }
            return dst.ConnectionString;
        }

        public override string Database => Inner.Database;
        public override string DataSource => Inner.DataSource;
        public override string ServerVersion => Inner.ServerVersion;
        public override ConnectionState State => Inner.State;
        public override int ConnectionTimeout => Inner.ConnectionTimeout;
        public string Provider => "SQLOLEDB";

        public override void Open()
        {
            try { Inner.Open(); }
            catch (SqlException e) { throw new OleDbException(e); }
        }

        public override void Close() { Inner.Close(); }
        public override void ChangeDatabase(string databaseName) { Inner.ChangeDatabase(databaseName); }

        public new OleDbTransaction BeginTransaction() { return BeginTransaction(IsolationLevel.Unspecified); }
        public new OleDbTransaction BeginTransaction(IsolationLevel isolationLevel)
        {
            try { return new OleDbTransaction(this, Inner.BeginTransaction(isolationLevel)); }
            catch (SqlException e) { throw new OleDbException(e); }
        }
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) { return BeginTransaction(isolationLevel); }

        public new OleDbCommand CreateCommand() { return new OleDbCommand("", this); }
        protected override DbCommand CreateDbCommand() { return CreateCommand(); }

        public object Clone() { return new OleDbConnection(_connectionString); }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Inner.Dispose();
            base.Dispose(disposing);
        }
    }

    public sealed class OleDbTransaction : DbTransaction
    {
        private readonly OleDbConnection _connection;
        internal readonly SqlTransaction Inner;

        internal OleDbTransaction(OleDbConnection connection, SqlTransaction inner) { _connection = connection; Inner = inner; }

        public new OleDbConnection Connection => _connection;
        protected override DbConnection DbConnection => _connection;
        public override IsolationLevel IsolationLevel => Inner.IsolationLevel;

        public override void Commit()
        {
            try { Inner.Commit(); }
            catch (SqlException e) { throw new OleDbException(e); }
        }

        public override void Rollback()
        {
            try { Inner.Rollback(); }
            catch (SqlException e) { throw new OleDbException(e); }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Inner.Dispose();
            base.Dispose(disposing);
        }
    }
}
