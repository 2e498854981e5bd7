// Stand-in for System.Data.OleDb.OleDbException: a SqlClient error with the server's message, as the OLE DB provider reports it.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlClient;

namespace System.Data.OleDb
{
    public sealed class OleDbException : DbException
    {
        private readonly OleDbErrorCollection _errors;

        internal OleDbException(SqlException e) : base(e.Message, e)
        {
            _errors = new OleDbErrorCollection();
            foreach (SqlError err in e.Errors) _errors.Items.Add(new OleDbError(err));
            HResult = e.HResult;
        }

        public OleDbErrorCollection Errors => _errors;
        public override int ErrorCode => HResult;
    }

    public sealed class OleDbError
    {
        internal OleDbError(SqlError e)
        {
            Message = e.Message;
            NativeError = e.Number;
            Source = "Microsoft OLE DB Provider for SQL Server";
            SQLState = SqlStateOf(e.Number);
        }

        public string Message { get; }
        public int NativeError { get; }
        public string Source { get; }
        public string SQLState { get; }
        public override string ToString() { return Message; }

        // 23000: integrity constraint (duplicate key, foreign key, NULL into NOT NULL); others as the provider groups them.
        private static string SqlStateOf(int number)
        {
            switch (number)
            {
                case 515: case 547: case 2601: case 2627: return "23000";
                case 8152: return "22001";
                case 8115: case 220: case 232: return "22003";
                case 241: case 242: case 295: return "22007";
                case 8134: return "22012";
                case 1205: return "40001";
                case 18456: return "28000";
                default: return "42000";
            }
        }
    }

    public sealed class OleDbErrorCollection : ICollection
    {
        internal readonly List<OleDbError> Items = new List<OleDbError>();
        public OleDbError this[int index] => Items[index];
        public int Count => Items.Count;
        public object SyncRoot => this;
        public bool IsSynchronized => false;
        public void CopyTo(Array array, int index) { ((ICollection)Items).CopyTo(array, index); }
        public void CopyTo(OleDbError[] array, int index) { Items.CopyTo(array, index); }
        public IEnumerator GetEnumerator() { return Items.GetEnumerator(); }
    }
}
