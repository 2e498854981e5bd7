// Stand-in for System.Data.OleDb.OleDbParameter, its collection and OleDbType, mapped to SqlClient parameters.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlClient;

namespace System.Data.OleDb
{
    public enum OleDbType
    {
        Empty = 0, SmallInt = 2, Integer = 3, Single = 4, Double = 5, Currency = 6, Date = 7, BSTR = 8, IDispatch = 9,
        Error = 10, Boolean = 11, Variant = 12, IUnknown = 13, Decimal = 14, TinyInt = 16, UnsignedTinyInt = 17,
        UnsignedSmallInt = 18, UnsignedInt = 19, BigInt = 20, UnsignedBigInt = 21, Filetime = 64, Guid = 72,
        Binary = 128, Char = 129, WChar = 130, Numeric = 131, DBDate = 133, DBTime = 134, DBTimeStamp = 135,
        PropVariant = 138, VarNumeric = 139, VarChar = 200, LongVarChar = 201, VarWChar = 202, LongVarWChar = 203,
        VarBinary = 204, LongVarBinary = 205
    }

    public sealed class OleDbParameter : DbParameter, ICloneable
    {
        private OleDbType _type = OleDbType.VarWChar;
        private bool _typeSet;
        private string _name = "";
        private string _sourceColumn = "";

        public OleDbParameter() { }
        public OleDbParameter(string name, object value) { _name = name ?? ""; Value = value; }
        public OleDbParameter(string name, OleDbType dataType) { _name = name ?? ""; OleDbType = dataType; }
        public OleDbParameter(string name, OleDbType dataType, int size) : this(name, dataType) { Size = size; }
        public OleDbParameter(string name, OleDbType dataType, int size, string srcColumn) : this(name, dataType, size) { SourceColumn = srcColumn; }

        public OleDbType OleDbType { get { return _type; } set { _type = value; _typeSet = true; } }

        public override DbType DbType
        {
            get { return _typeSet ? ToDbType(_type) : DbType.String; }
            set { OleDbType = FromDbType(value); }
        }

        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public override bool IsNullable { get; set; }
        public override string ParameterName { get { return _name; } set { _name = value ?? ""; } }
        public override int Size { get; set; }
        public override string SourceColumn { get { return _sourceColumn; } set { _sourceColumn = value ?? ""; } }
        public override bool SourceColumnNullMapping { get; set; }
        public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;
        public override object Value { get; set; }
        public new byte Precision { get; set; }
        public new byte Scale { get; set; }
        public override void ResetDbType() { _type = OleDbType.VarWChar; _typeSet = false; }

        public object Clone()
        {
            return MemberwiseClone();
        }

        public override string ToString() { return _name; }

        internal SqlParameter ToSqlParameter(string nameOverride)
        {
            var p = new SqlParameter { ParameterName = nameOverride ?? _name, Direction = Direction, Value = Value ?? DBNull.Value };
            if (_typeSet) p.SqlDbType = ToSqlDbType(_type);
            if (Size != 0) p.Size = Size;
            if (Precision != 0) p.Precision = Precision;
            if (Scale != 0) p.Scale = Scale;
            return p;
        }

        internal static SqlDbType ToSqlDbType(OleDbType t)
        {
            switch (t)
            {
                case OleDbType.SmallInt: case OleDbType.UnsignedTinyInt: return SqlDbType.SmallInt;
                case OleDbType.Integer: case OleDbType.UnsignedSmallInt: return SqlDbType.Int;
                case OleDbType.BigInt: case OleDbType.UnsignedInt: case OleDbType.UnsignedBigInt: return SqlDbType.BigInt;
                case OleDbType.TinyInt: return SqlDbType.TinyInt;
                case OleDbType.Single: return SqlDbType.Real;
                case OleDbType.Double: return SqlDbType.Float;
                case OleDbType.Currency: return SqlDbType.Money;
                case OleDbType.Decimal: case OleDbType.Numeric: case OleDbType.VarNumeric: return SqlDbType.Decimal;
                case OleDbType.Boolean: return SqlDbType.Bit;
                case OleDbType.Guid: return SqlDbType.UniqueIdentifier;
                case OleDbType.Date: case OleDbType.DBDate: case OleDbType.DBTimeStamp: case OleDbType.Filetime: return SqlDbType.DateTime;
                case OleDbType.DBTime: return SqlDbType.Time;
                case OleDbType.Char: return SqlDbType.Char;
                case OleDbType.VarChar: return SqlDbType.VarChar;
                case OleDbType.LongVarChar: return SqlDbType.Text;
                case OleDbType.WChar: return SqlDbType.NChar;
                case OleDbType.LongVarWChar: return SqlDbType.NText;
                case OleDbType.Binary: return SqlDbType.Binary;
                case OleDbType.VarBinary: return SqlDbType.VarBinary;
                case OleDbType.LongVarBinary: return SqlDbType.Image;
                case OleDbType.Variant: case OleDbType.PropVariant: return SqlDbType.Variant;
                default: return SqlDbType.NVarChar;
            }
        }

        private static DbType ToDbType(OleDbType t)
        {
            switch (ToSqlDbType(t))
            {
                case SqlDbType.SmallInt: return DbType.Int16;
                case SqlDbType.Int: return DbType.Int32;
                case SqlDbType.BigInt: return DbType.Int64;
                case SqlDbType.TinyInt: return DbType.Byte;
                case SqlDbType.Real: return DbType.Single;
                case SqlDbType.Float: return DbType.Double;
                case SqlDbType.Money: return DbType.Currency;
                case SqlDbType.Decimal: return DbType.Decimal;
                case SqlDbType.Bit: return DbType.Boolean;
                case SqlDbType.UniqueIdentifier: return DbType.Guid;
                case SqlDbType.DateTime: return DbType.DateTime;
                case SqlDbType.Time: return DbType.Time;
                case SqlDbType.Char: case SqlDbType.VarChar: case SqlDbType.Text: return DbType.AnsiString;
                case SqlDbType.Binary: case SqlDbType.VarBinary: case SqlDbType.Image: return DbType.Binary;
                case SqlDbType.Variant: return DbType.Object;
                default: return DbType.String;
            }
        }

        private static OleDbType FromDbType(DbType t)
        {
            switch (t)
            {
                case DbType.Int16: return OleDbType.SmallInt;
                case DbType.Int32: return OleDbType.Integer;
                case DbType.Int64: return OleDbType.BigInt;
                case DbType.Byte: return OleDbType.UnsignedTinyInt;
                case DbType.Single: return OleDbType.Single;
                case DbType.Double: return OleDbType.Double;
                case DbType.Currency: return OleDbType.Currency;
                case DbType.Decimal: case DbType.VarNumeric: return OleDbType.Decimal;
                case DbType.Boolean: return OleDbType.Boolean;
                case DbType.Guid: return OleDbType.Guid;
                case DbType.Date: return OleDbType.DBDate;
                case DbType.DateTime: case DbType.DateTime2: return OleDbType.DBTimeStamp;
                case DbType.Time: return OleDbType.DBTime;
                case DbType.AnsiString: return OleDbType.VarChar;
                case DbType.AnsiStringFixedLength: return OleDbType.Char;
                case DbType.StringFixedLength: return OleDbType.WChar;
                case DbType.Binary: return OleDbType.VarBinary;
                case DbType.Object: return OleDbType.Variant;
                default: return OleDbType.VarWChar;
            }
        }
    }

    public sealed class OleDbParameterCollection : DbParameterCollection
    {
        private readonly List<OleDbParameter> _items = new List<OleDbParameter>();

        public new OleDbParameter this[int index] { get { return _items[index]; } set { _items[index] = value; } }
        public new OleDbParameter this[string parameterName] { get { return _items[IndexOf(parameterName)]; } set { _items[IndexOf(parameterName)] = value; } }

        public OleDbParameter Add(OleDbParameter value) { _items.Add(value); return value; }
        public OleDbParameter Add(string parameterName, OleDbType oleDbType) { return Add(new OleDbParameter(parameterName, oleDbType)); }
        public OleDbParameter Add(string parameterName, OleDbType oleDbType, int size) { return Add(new OleDbParameter(parameterName, oleDbType, size)); }
        public OleDbParameter Add(string parameterName, OleDbType oleDbType, int size, string sourceColumn) { return Add(new OleDbParameter(parameterName, oleDbType, size, sourceColumn)); }
        public OleDbParameter Add(string parameterName, object value) { return Add(new OleDbParameter(parameterName, value)); }
        public OleDbParameter AddWithValue(string parameterName, object value) { return Add(new OleDbParameter(parameterName, value)); }

        public override int Count => _items.Count;
        public override object SyncRoot => ((ICollection)_items).SyncRoot;
        public override bool IsFixedSize => false;
        public override bool IsReadOnly => false;
        public override bool IsSynchronized => false;
        public override int Add(object value) { _items.Add((OleDbParameter)value); return _items.Count - 1; }
        public override void AddRange(Array values) { foreach (object v in values) Add(v); }
        public override void Clear() { _items.Clear(); }
        public override bool Contains(object value) { return _items.Contains(value as OleDbParameter); }
        public override bool Contains(string value) { return IndexOf(value) >= 0; }
        public override void CopyTo(Array array, int index) { ((ICollection)_items).CopyTo(array, index); }
        public override IEnumerator GetEnumerator() { return _items.GetEnumerator(); }
        public override int IndexOf(object value) { return _items.IndexOf(value as OleDbParameter); }
        public override int IndexOf(string parameterName)
        {
            return _items.FindIndex(p => string.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase));
        }
        public override void Insert(int index, object value) { _items.Insert(index, (OleDbParameter)value); }
        public override void Remove(object value) { _items.Remove(value as OleDbParameter); }
        public override void RemoveAt(int index) { _items.RemoveAt(index); }
        public override void RemoveAt(string parameterName) { _items.RemoveAt(IndexOf(parameterName)); }
        protected override DbParameter GetParameter(int index) { return _items[index]; }
        protected override DbParameter GetParameter(string parameterName) { return _items[IndexOf(parameterName)]; }
        protected override void SetParameter(int index, DbParameter value) { _items[index] = (OleDbParameter)value; }
        protected override void SetParameter(string parameterName, DbParameter value) { _items[IndexOf(parameterName)] = (OleDbParameter)value; }
    }
}
