// Stand-in for Oracle's client (Oracle.DataAccess.Client.OracleParameter), which can't be had here.
using System;
using System.Data;
using System.Data.Common;

namespace Oracle.DataAccess.Client
{
    public sealed class OracleParameter : DbParameter
    {
        private OracleDbType _oracleDbType;
        private DbType _dbType = DbType.Object;

        public OracleParameter()
        {
            Direction = ParameterDirection.Input;
            SourceVersion = DataRowVersion.Current;
        }

        public OracleParameter(string parameterName, object value) : this()
        {
            ParameterName = parameterName;
            Value = value;
        }

        public OracleParameter(string parameterName, OracleDbType type, object value, ParameterDirection direction) : this()
        {
            ParameterName = parameterName;
            OracleDbType = type;
            Value = value;
            Direction = direction;
        }

        public OracleDbType OracleDbType
        {
            get { return _oracleDbType; }
            set
            {
                _oracleDbType = value;
                switch (value)
                {
                    case OracleDbType.Blob:
                        _dbType = DbType.Binary;
                        break;
                    case OracleDbType.Int32:
                        _dbType = DbType.Int32;
                        break;
                    default:
                        _dbType = DbType.Object;
                        break;
                }
            }
        }

        /// <summary>
        /// Setting DbType here leaves OracleDbType as it was, and a value given to a constructor
        /// sets no type; ODP.NET infers each type from the other, or from the value.
        /// </summary>
        public override DbType DbType
        {
            get { return _dbType; }
            set { _dbType = value; }
        }

        public override ParameterDirection Direction { get; set; }

        public override bool IsNullable { get; set; }

        public override string ParameterName { get; set; }

        public override int Size { get; set; }

        public override string SourceColumn { get; set; }

        public override bool SourceColumnNullMapping { get; set; }

        public override DataRowVersion SourceVersion { get; set; }

        public override object Value { get; set; }

        public override void ResetDbType()
        {
            _dbType = DbType.Object;
        }
    }
}
