// Stand-in for Oracle's client (Oracle.DataAccess.Client.OracleTransaction), which can't be had here.
// A transaction needs an open connection, which this stand-in never has, so none is ever created.
using System;
using System.Data;
using System.Data.Common;

namespace Oracle.DataAccess.Client
{
    public sealed class OracleTransaction : DbTransaction
    {
        private readonly OracleConnection _connection;
        private readonly IsolationLevel _isolationLevel;

        internal OracleTransaction(OracleConnection connection, IsolationLevel isolationLevel)
        {
            _connection = connection;
            _isolationLevel = isolationLevel;
        }

        protected override DbConnection DbConnection
        {
            get { return _connection; }
        }

        public override IsolationLevel IsolationLevel
        {
            get { return _isolationLevel; }
        }

        public override void Commit()
        {
            throw new InvalidOperationException(OracleConnection.NoServerMessage);
        }

        public override void Rollback()
        {
            throw new InvalidOperationException(OracleConnection.NoServerMessage);
        }
    }
}
