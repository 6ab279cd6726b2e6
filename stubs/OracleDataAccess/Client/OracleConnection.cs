// Stand-in for Oracle's client (Oracle.DataAccess.Client.OracleConnection), which can't be had here.
// No Oracle server can be reached through it: Open fails with a clear message. The Oracle provider
// (091) is followed through its code, not run.
using System;
using System.Data;
using System.Data.Common;

namespace Oracle.DataAccess.Client
{
    public sealed class OracleConnection : DbConnection
    {
        internal const string NoServerMessage =
            "El cliente de Oracle (Oracle.DataAccess) no está disponible en esta instalación: no se puede conectar con un servidor Oracle. Configure el proveedor de SQL Server (DBProviderAssembly/DBProviderClass).";

        private string _connectionString;

        public OracleConnection()
        {
        }

        public OracleConnection(string connectionString)
        {
            _connectionString = connectionString;
        }

        public override string ConnectionString
        {
            get { return _connectionString; }
            set { _connectionString = value; }
        }

        public override string Database
        {
            get { return new OracleConnectionStringBuilder(_connectionString).UserID; }
        }

        public override string DataSource
        {
            get { return new OracleConnectionStringBuilder(_connectionString).DataSource; }
        }

        public override string ServerVersion
        {
            get { throw new InvalidOperationException(NoServerMessage); }
        }

        /// <summary>
        /// Never opens, so always closed.
        /// </summary>
        public override ConnectionState State
        {
            get { return ConnectionState.Closed; }
        }

        public override void Open()
        {
            throw new InvalidOperationException(NoServerMessage);
        }

        public override void Close()
        {
            // Nothing was opened, so there is nothing to release.
        }

        public override void ChangeDatabase(string databaseName)
        {
            throw new InvalidOperationException(NoServerMessage);
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            throw new InvalidOperationException(NoServerMessage);
        }

        protected override DbCommand CreateDbCommand()
        {
            return new OracleCommand(null, this);
        }
    }
}
